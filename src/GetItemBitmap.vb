' Produces a bitmap of the shell's small icon for a file path. GetIcon has SHGetFileInfo fill an
' SHFILEINFO with an icon handle, copies that icon into a managed Bitmap, then frees the native
' handle, so callers hold only the returned Bitmap.
Imports System.Runtime.InteropServices

Public Class GetItemBitmap

    Private Declare Function SHGetFileInfo Lib "Shell32.dll" (ByVal pszPath As String, _
    ByVal dwFileAttributes As UInteger, ByRef psfi As SHFILEINFO, ByVal cbFileInfo As Integer, _
    ByVal uFlags As UInteger) As IntPtr

    Private Declare Auto Function DestroyIcon Lib "user32.dll" (ByVal handle As IntPtr) As Boolean


    Private Const SHGFI_ICON As Integer = &H100

    Private Const SHGFI_SMALLICON As Integer = &H1

    Private Const SHGFI_LARGEICON As Integer = &H0


    ''' <summary>
    ''' The field order and the inline string sizes of 256 and 80 characters must match the native
    ''' structure that SHGetFileInfo writes into.
    ''' </summary>
    Private Structure SHFILEINFO
        ''' <summary>
        ''' 图标
        ''' </summary>
        Dim hIcon As IntPtr
        ''' <summary>
        ''' 索引
        ''' </summary>
        Dim iIcon As Integer
        ''' <summary>
        ''' SFGAO_*信息
        ''' </summary>
        Dim dwAttributes As UInt32
        ''' <summary>
        ''' 包含用户界面显示的文件路径和项目的内存缓冲区
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=256)> _
        Dim szDisplayName As String
        ''' <summary>
        ''' 包含文件的类型
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80)> _
        Dim szTypeName As String

    End Structure

    ''' <summary>
    ''' 根据文件路径返回文件图标
    ''' </summary>
    Public Shared Function GetIcon(ByVal filename As String) As Bitmap
        Dim myIcon As IntPtr
        Dim myIcon1 As Icon
        Dim myBitmap As Bitmap
        '本进程中想实现图形的使用的应用程序与相应系统文件的关联，及其他有关文件的信息
        Dim myShFi As New SHFILEINFO()


        ' The flags OR to &H101, which asks for a small icon handle in myShFi.hIcon; the call
        ' returns zero when it gets no information.
        myIcon = SHGetFileInfo(filename, 0, myShFi, Marshal.SizeOf(myShFi), SHGFI_ICON Or _
           SHGFI_SMALLICON)
        If myIcon = IntPtr.Zero Then Return New Bitmap(16, 16) '取不到图标（如文件已不存在）时返回空白图标
        myIcon1 = Icon.FromHandle(myShFi.hIcon)
        myBitmap = myIcon1.ToBitmap
        ' Icon.FromHandle does not take ownership of the handle, so it is destroyed here once
        ' ToBitmap has copied the pixels.
        DestroyIcon(myShFi.hIcon)
        Return myBitmap
    End Function


End Class
