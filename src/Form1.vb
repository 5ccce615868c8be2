Imports System.Text
Imports System.Net
Imports System.IO
Imports System.Text.RegularExpressions

Public Class Form1
    ''' <summary>
    ''' Worker thread running sousuo. Button1_Click creates a new one for each search, and the form
    ''' aborts it on close if one exists.
    ''' </summary>
    Public th1 As System.Threading.Thread '启动线程 
    ''' <summary>
    ''' Icons for the result rows, keyed by full file path. They are kept in the same order as
    ''' ListView1 rows and mllist, so one index removes an entry from all three.
    ''' </summary>
    Dim imlist As New ImageList    '创建一个图像列表      
    ''' <summary>
    ''' Full paths of the results, where index n belongs to ListView1 row n. The open, copy, cut,
    ''' delete, rename and properties handlers all map the selected row to its path through this
    ''' list.
    ''' </summary>
    Dim mllist As New List(Of String)    'list(of string)可视为能放入string的动态数组，不用dim redim 可随时增加子得我类型一致        
    ''' <summary>
    ''' Set by sousuo when the worker begins and read by jieshu to report the elapsed seconds.
    ''' </summary>
    Dim startTime As Date    '记录开始时间        
    ''' <summary>
    ''' Compiled in Button1_Click on the UI thread before the worker starts. ProcessDirectory only
    ''' reads it, and only in regex mode.
    ''' </summary>
    Dim r As Regex 'Regex类可用于一般模式匹配中

    Private Sub Form1_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Not th1 Is Nothing Then th1.Abort()
    End Sub

    ''' <summary>
    ''' 以下是窗体加载时要加载的函数，异常处理
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Turns off the cross-thread check so the worker can read checkbox and radio states
        ' directly. Label and list updates still go through Invoke.
        Control.CheckForIllegalCrossThreadCalls = False '不安全线程调用异常处理
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' An empty keyword is refused only when name matching (CheckBox2) is on. With it off the
        ' keyword is never consulted, so a time-only or unfiltered search can still run.
        If TextBox1.Text = "" And CheckBox2.Checked Then      '没有输入要查找的文件名，显示消息          
            MessageBox.Show("请输入要查找文件名", "错误！", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            If RadioButton1.Checked Then  '在某个目录下寻找，需要设定目录
                ' Cancelling the folder dialog returns before anything is cleared, so earlier
                ' results stay visible.
                If FolderBrowserDialog1.ShowDialog <> Windows.Forms.DialogResult.OK Then
                    MessageBox.Show("请选择你要搜索的目录", "错误！", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return
                End If

                MsgBox("搜索目录为" + FolderBrowserDialog1.SelectedPath, MsgBoxStyle.Information)

            End If

            ' Regex mode is any state where RadioButton3 is unchecked. Compiling here reports a
            ' bad pattern once, up front, instead of failing on every file inside the worker.
            If RadioButton3.Checked = False Then  '正则表达式
                Try
                    r = New Regex(TextBox1.Text)
                Catch ex As ArgumentException
                    MessageBox.Show("正则表达式有误：" + ex.Message, "错误！", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return
                End Try
            End If

            th1 = New System.Threading.Thread(New System.Threading.ThreadStart(AddressOf sousuo))
            th1.IsBackground = True
            ' kaishi must run before Start so the result lists are cleared and the inputs are
            ' disabled before the worker can add rows.
            kaishi()
            th1.Start()
        End If
    End Sub

    Private Sub ListView1_MouseDoubleClick1(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDoubleClick
        Try
            ' With no selection, SelectedIndices.Item(0) throws and the empty Catch ignores it.
            ' The 打开 menu item reuses this handler with Nothing arguments, which works because
            ' they are unused.
            Process.Start(mllist(ListView1.SelectedIndices.Item(0))) 'mllist(Listview1.selectindex)获取属性
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Depth-first walk run on the worker: the files of targetDirectory are filtered and added
    ''' first, then each subdirectory is recursed. Any exception, such as denied access, ends the
    ''' walk of that directory, including its remaining files and all its subdirectories, without
    ''' stopping the rest of the search.
    ''' </summary>
    Sub ProcessDirectory(ByVal targetDirectory As String, ByVal selectkey As String) '线程函数  
        '先查询多个文件       
        Try
            Dim fileEntries As String() = Directory.GetFiles(targetDirectory) '列出目录targetdirectory下所有的文件到数组'
            '当前文件的路径变量
            Dim fileName As String
            For Each fileName In fileEntries
                ' Invoke blocks the worker until the UI thread has shown the current path.
                Invoke(New MethodInvoker(Sub() Label5.Text = fileName)) '记录当前搜索目录更新到控件'
                If CheckBox2.Checked Then   '当选择文件名搜索：
                    Dim filename_only As String   '分离出文件名
                    filename_only = fileName
                    ' With CheckBox4 checked the full path is matched. Otherwise only the part
                    ' after the last separator is used, e.g. "C:\a\b.txt" becomes "b.txt".
                    If CheckBox4.Checked = False Then
                        filename_only = finename(fileName)
                    End If
                    ' Case folding is skipped in regex mode, so there case sensitivity follows the
                    ' pattern itself.
                    If CheckBox3.Checked = False AndAlso RadioButton4.Checked = False Then '不区分大小写时，统一转换为大写
                        filename_only = UCase(filename_only)
                        selectkey = UCase(selectkey)
                    End If

                    If RadioButton3.Checked Then   '当选择是普通查找方法
                        If CheckBox5.Checked = False Then      '不是模糊查询，包含关键字即匹配                     
                            ' InStr returns the 1-based position of the key, or 0 when it is
                            ' absent. For example, key "B.T" in "B.TXT" gives 1, so the file is
                            ' kept.
                            If InStr(filename_only, selectkey) <= 0 Then 
                                '如果没有查找到，不是关键字，返回0
                                Continue For
                            End If
                        Else                                                   '是模糊查询
                            ' Like treats *, ?, # and [] in the key as wildcards. With the
                            ' surrounding *, the folded key "A?C" matches any name containing A,
                            ' one character, then C, such as "XABCX".
                            If filename_only Like "*" + selectkey + "*" OrElse filename_only Like selectkey + "*" OrElse filename_only Like "*" + selectkey Then
                            Else
                                Continue For
                            End If
                        End If
                    Else   '如果是正则表达式,
                        ' A file is kept only when the first match is as long as the whole name.
                        ' For example, pattern "\d+" on "12a" matches "12", a length of 2 against
                        ' 3, so the file is skipped.
                        If r.Match(filename_only).Length <> filename_only.Length Then
                            Debug.Print(r.Match(filename_only).Length)
                            Debug.Print(filename_only.Length)
                            Continue For
                        End If
                    End If
                End If

                If CheckBox1.Checked Then     '当选择搜索时间范围时：
                    Dim date1 As Date
                    Dim date2 As Date
                    date1 = Me.DateTimePicker2.Value
                    ' The end day is made inclusive by comparing against the midnight after it.
                    ' With end day D, date2 is the start of D+1, so a file last accessed at 23:59
                    ' on D still passes.
                    date2 = date1.Date.AddDays(1)       '设定搜索结束时间，含结束当天
                    ' Both comparisons are strict: the access time must be after midnight of
                    ' DateTimePicker1's day and before date2. Last access time is tested, not
                    ' modification time.
                    If Not (date2.CompareTo(IO.File.GetLastAccessTime(fileName)) > 0 AndAlso Me.DateTimePicker1.Value.Date.CompareTo(IO.File.GetLastAccessTime(fileName)) < 0) Then '判断这个文件的日期是否在范围之内
                        Continue For                                        '如果不在范围之内则跳过
                    End If
                End If

                Try
                    ' Invoke waits for ProcessFile to finish, so rows appear in walk order. A
                    ' failure for one file is ignored and the walk goes on.
                    Invoke(New Action(Of String)(AddressOf ProcessFile), fileName) '在窗体线程上添加，免与菜单操作同时改动列表
                Catch ex As Exception
                End Try
            Next
            
            '再搜索目录下所有的目录以此类推        
            Dim subdirectoryEntries As String() = Directory.GetDirectories(targetDirectory)     '列出目录targetdirectory以下的各个目录存入数组'
            Dim subdirectory As String
            For Each subdirectory In subdirectoryEntries
                ProcessDirectory(subdirectory, selectkey) '循环返回自身函数，搜索到每个目录'
            Next
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Appends one result row on the UI thread, writing the icon, the row and the path at the same
    ''' position so the three collections stay index-aligned.
    ''' </summary>
    Sub ProcessFile(ByVal path As String)       '添加到listview1，
        imlist.Images.Add(path, GetItemBitmap.GetIcon(path)) '获取系统图标，以路径为键
        ' The count taken before Add is the index the new row receives.
        Dim i As Integer = ListView1.Items.Count
        ListView1.SmallImageList = imlist '将所有图像添加到listview'
        ' The row text is the bare file name. The full path goes only into mllist and the image
        ' key.
        ListView1.Items.Add(finename(path))
        mllist.Add(path)
        ' Links the row to the icon added above through the shared path key.
        ListView1.Items(i).ImageKey = path
        Dim f As New System.IO.FileInfo(path)
        ' The size column is the byte count. The next column is the last access time, formatted by
        ' CStr in the current culture.
        ListView1.Items(i).SubItems.Add(CStr(f.Length))
        ListView1.Items(i).SubItems.Add(CStr(File.GetLastAccessTime(path)))
    End Sub

    ''' <summary>
    ''' Worker entry point. It searches the chosen folder (RadioButton1), or else every logical
    ''' drive root in turn, then hands completion to jieshu on the UI thread.
    ''' </summary>
    Private Sub sousuo()        '查找指定目录        
        startTime = Now
        If RadioButton1.Checked = True Then
            ProcessDirectory(FolderBrowserDialog1.SelectedPath, TextBox1.Text)
        Else        '硬盘搜索，查找所有逻辑盘符            
            For Each itx As String In Directory.GetLogicalDrives()
                ProcessDirectory(itx, TextBox1.Text)
            Next
        End If
        ' jieshu has to run on the UI thread because it re-enables the inputs and shows the result
        ' dialogs.
        Invoke(New MethodInvoker(AddressOf jieshu))
        th1.Abort()
    End Sub

    '传入路径返回文件名        
    Public Function finename(ByVal x As String) As String
        ' Takes what follows the last separator. "C:\a\b.txt" has length 10 and its last "\" at
        ' position 5, so Right returns 5 characters, "b.txt". With no separator, InStrRev gives 0
        ' and the whole string comes back.
        Return Microsoft.VisualBasic.Right(x, x.Length - InStrRev(x, IO.Path.DirectorySeparatorChar))
    End Function
    '传入路径返回文件路径
    Public Function finelj(ByVal x As String) As String
        ' Keeps everything up to and including the last separator, so "C:\a\b.txt" gives "C:\a\"
        ' and appending a bare name rebuilds a full path. With no separator the result is empty.
        Return Microsoft.VisualBasic.Left(x, InStrRev(x, IO.Path.DirectorySeparatorChar))
    End Function

    ''' <summary>
    ''' Resets state before a search. It clears rows, paths and icons together and locks the start
    ''' button and both option groups until jieshu unlocks them.
    ''' </summary>
    Public Sub kaishi()
        GC.Collect()
        ListView1.Items.Clear()
        mllist.Clear()
        imlist.Images.Clear()
        Button1.Enabled = False
        GroupBox1.Enabled = False
        GroupBox2.Enabled = False
    End Sub

    Public Sub jieshu()
        ' Elapsed time is reported as fractional seconds since startTime.
        Label5.Text = String.Format("一共用时{0}秒!", Now.Subtract(startTime).TotalSeconds)
        ' The outcome message depends only on whether any row was added during this search.
        If ListView1.Items.Count > 0 Then
            MessageBox.Show("已全部搜索完毕！！", "恭喜！", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("查无此文件", "悲剧！", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        Button1.Enabled = True
        GroupBox1.Enabled = True
        GroupBox2.Enabled = True
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked Then
            DateTimePicker1.Enabled = True
            DateTimePicker2.Enabled = True
            Label1.Enabled = True
        Else
            DateTimePicker1.Enabled = False
            DateTimePicker2.Enabled = False
            Label1.Enabled = False
        End If
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox2.CheckedChanged
        ' The name-matching sub-options can only be used while name matching is on.
        If CheckBox2.Checked Then
            RadioButton3.Enabled = True
            RadioButton4.Enabled = True
            CheckBox3.Enabled = True
            CheckBox4.Enabled = True
            CheckBox5.Enabled = True
        Else
            RadioButton3.Enabled = False
            RadioButton4.Enabled = False
            CheckBox3.Enabled = False
            CheckBox4.Enabled = False
            CheckBox5.Enabled = False
        End If
    End Sub

    Private Sub CheckBox4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox4.CheckedChanged
        zzgouxuan()
    End Sub

    Private Sub CheckBox3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox3.CheckedChanged
        zzgouxuan()
    End Sub

    Private Sub CheckBox5_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox5.CheckedChanged
        zzgouxuan()
    End Sub

    ''' <summary>
    ''' Case sensitivity, full path and fuzzy matching belong to plain search only. Turning any of
    ''' them on forces RadioButton3 and disables RadioButton4; with all three off, regex can be
    ''' chosen again.
    ''' </summary>
    Sub zzgouxuan()
        If CheckBox3.Checked OrElse CheckBox4.Checked OrElse CheckBox5.Checked Then
            RadioButton4.Enabled = False
            RadioButton3.Checked = True
        Else
            RadioButton4.Enabled = True
        End If
    End Sub

    Private Sub RadioButton4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton4.CheckedChanged
        ' The inverse of zzgouxuan: choosing regex disables those three options.
        If RadioButton4.Checked Then
            CheckBox3.Enabled = False
            CheckBox4.Enabled = False
            CheckBox5.Enabled = False
        Else
            CheckBox3.Enabled = True
            CheckBox4.Enabled = True
            CheckBox5.Enabled = True
        End If
    End Sub

    Private Sub DateTimePicker2_ValueChanged(sender As System.Object, e As System.EventArgs) Handles DateTimePicker2.ValueChanged
        ' Moving the end before the start snaps the end back to the start. The reassignment raises
        ' this event again, but the values are then equal, so it stops there.
        If DateTimePicker2.Value < DateTimePicker1.Value Then
            MsgBox("结束时间不可以比开始时间小！", MsgBoxStyle.Exclamation)
            DateTimePicker2.Value = DateTimePicker1.Value
        End If
    End Sub

    Private Sub DateTimePicker1_ValueChanged(sender As System.Object, e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        ' The same rule from the other side: a start set after the end is pulled back to the end.
        If DateTimePicker2.Value < DateTimePicker1.Value Then
            MsgBox("结束时间不可以比开始时间小！", MsgBoxStyle.Exclamation)
            DateTimePicker1.Value = DateTimePicker2.Value
        End If
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Form2.ShowDialog()
    End Sub

    Private Sub 打开ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 打开ToolStripMenuItem.Click
        ListView1_MouseDoubleClick1(Nothing, Nothing)
    End Sub

    Private Sub 打开文件夹ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 打开文件夹ToolStripMenuItem.Click
        Try
            Process.Start(finelj(mllist(ListView1.SelectedIndices.Item(0)))) 'mllist(Listview1.selectindex)获取属性
        Catch ex As Exception
        End Try
    End Sub

    Private Sub 剪切ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 剪切ToolStripMenuItem.Click
        ' Places the selected path on the clipboard as a one-entry file drop list, together with a
        ' four-byte "Preferred DropEffect" stream, then drops the row from the results. The file
        ' itself stays where it is until pasted.
        Try
            Dim FileNames As Array

            FileNames = Array.CreateInstance(GetType(String), 1)
            FileNames.SetValue(mllist(ListView1.SelectedIndices.Item(0)), 0)

            Dim data As DataObject = New DataObject(DataFormats.FileDrop, FileNames)
            Dim memo As IO.MemoryStream = New IO.MemoryStream(4)

            Dim bytes As Byte() = New Byte(3) {2, 0, 0, 0}

            memo.Write(bytes, 0, bytes.Length)

            data.SetData("Preferred DropEffect", memo)

            Clipboard.SetDataObject(data) '将文件数组拷贝到剪贴板

            ' The row is removed at the same index in ListView1, mllist and imlist to keep the
            ' three aligned.
            Dim index As Integer = ListView1.SelectedIndices.Item(0)
            ListView1.Items.RemoveAt(index)
            mllist.RemoveAt(index)
            imlist.Images.RemoveAt(index)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub 删除ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 删除ToolStripMenuItem.Click
        If MessageBox.Show("你确定要删除？", "消息", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Try
                ' The file is deleted before the lists change. If File.Delete throws, the row
                ' stays and the error is shown.
                File.Delete(mllist(ListView1.SelectedIndices.Item(0)))  '删除文件，路径，删除listview,删除list
                Dim index As Integer = ListView1.SelectedIndices.Item(0)
                ListView1.Items.RemoveAt(index)
                mllist.RemoveAt(index)
                imlist.Images.RemoveAt(index)
            Catch ex As Exception
                MessageBox.Show("删除失败：" + ex.Message, "错误！", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub 重命名ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 重命名ToolStripMenuItem.Click
        Try
            ' InputBox returns an empty string on cancel. RenameFile rejects an empty name or one
            ' containing a path, the exception is swallowed, and the row and stored path stay
            ' unchanged.
            Dim newName As String = InputBox("请输入新文件名", "输入")
            My.Computer.FileSystem.RenameFile(mllist(ListView1.SelectedIndices.Item(0)), newName)
            ListView1.Items(ListView1.SelectedIndices.Item(0)).Text = newName
            ' The stored path is rebuilt from the old directory part plus the new name, e.g.
            ' "C:\a\b.txt" renamed to "c.txt" becomes "C:\a\c.txt".
            mllist(ListView1.SelectedIndices.Item(0)) = finelj(mllist(ListView1.SelectedIndices.Item(0))) + ListView1.Items(ListView1.SelectedIndices.Item(0)).Text
        Catch ex As Exception
        End Try
    End Sub

    Private Sub 属性ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 属性ToolStripMenuItem.Click
        Try
            ' Passes the form's window handle and the selected full path.
            getshuxing.ShowProperties(Me.Handle, mllist(ListView1.SelectedIndices.Item(0)))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub 复制ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 复制ToolStripMenuItem.Click
        Try
            Dim Coll As New System.Collections.Specialized.StringCollection()
            ' SetFileDropList puts the path on the clipboard as a one-entry file list, without the
            ' drop-effect stream the cut handler adds.
            Coll.Add(mllist(ListView1.SelectedIndices.Item(0)))
            Clipboard.SetFileDropList(Coll)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Try
            Dim ver As String()
            ' The downloaded text is split at carriage returns, and its first line is taken as the
            ' latest version number.
            ver = Split(web("http://updates.example/product/soft/GetVersion.asp?Id=31"), vbCr)
            ' If web failed and returned "", Convert.ToSingle throws and the Catch shows the
            ' generic error, so a failed check shows two messages.
            If Convert.ToSingle(ver(0)) > My.Settings.版本 Then
                Select Case MsgBox("检查到新版本：" + ver(0) + vbNewLine + "是否下载新版本？", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "检查更新")
                    Case MsgBoxResult.Yes
                        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                            My.Computer.Network.DownloadFile("http://updates.example/download.asp?id=31", SaveFileDialog1.FileName)
                            MsgBox("下载完成！", MsgBoxStyle.Information)
                        Else
                            MsgBox("请选择保存路径！", MsgBoxStyle.Exclamation)
                        End If
                        ' Both answers end the handler. Only Yes followed by a chosen save path
                        ' downloads anything.
                        Return
                    Case MsgBoxResult.No
                        Return
                End Select
            Else
                MsgBox("已是最新版本！", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            MsgBox("出现错误！", MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Downloads the address as bytes and decodes them as UTF-8. On any error it shows a message
    ''' and returns an empty string, which callers must handle.
    ''' </summary>
    Function web(url As String)
        Try
            Dim client As New WebClient()
            Dim buf As Byte() = client.DownloadData(url)
            web = UTF8Encoding.UTF8.GetString(buf)
        Catch ex As Exception
            MsgBox("出现错误！", MsgBoxStyle.Exclamation)
            web = ""
        End Try
    End Function

End Class
