Imports System.Runtime.InteropServices

Public Class getshuxing

    Private Declare Function ShellExecuteEx Lib "Shell32.dll" (ByRef lpExecInfo As SHELLEXECUTEINFO) As Boolean


    Private Const SEE_MASK_INVOKEIDLIST As Integer = &HC


    ''' <summary>
    ''' Field order must match the native SHELLEXECUTEINFO layout.
    ''' </summary>
    Private Structure SHELLEXECUTEINFO
        Dim cbSize As Integer
        Dim fMask As UInt32
        ''' <summary>
        ''' 所属窗口
        ''' </summary>
        Dim hwnd As IntPtr
        ''' <summary>
        ''' 动作，如 properties
        ''' </summary>
        Dim lpVerb As String
        ''' <summary>
        ''' 文件路径
        ''' </summary>
        Dim lpFile As String
        Dim lpParameters As String
        Dim lpDirectory As String
        Dim nShow As Integer
        Dim hInstApp As IntPtr
        Dim lpIDList As IntPtr
        Dim lpClass As String
        Dim hkeyClass As IntPtr
        Dim dwHotKey As UInt32
        Dim hIcon As IntPtr
        Dim hProcess As IntPtr

    End Structure

    ''' <summary>
    ''' 显示文件的属性对话框，返回 ShellExecuteEx 的结果
    ''' </summary>
    Public Shared Function ShowProperties(ByVal hwnd As IntPtr, ByVal filename As String) As Boolean
        Dim info As New SHELLEXECUTEINFO()
        info.cbSize = Marshal.SizeOf(info)
        ' SEE_MASK_INVOKEIDLIST lets the shell run the "properties" verb of the file's context menu.
        info.fMask = SEE_MASK_INVOKEIDLIST
        info.hwnd = hwnd
        info.lpVerb = "properties"
        info.lpFile = filename
        Return ShellExecuteEx(info)
    End Function


End Class
