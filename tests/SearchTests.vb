Imports System.IO
Imports System.Reflection
Imports System.Text.RegularExpressions

''' <summary>
''' Runs the search window against a fresh temporary folder of four files, one of them in a
''' subfolder. It checks the listed names under each option, the size and access-time columns,
''' threading, regex errors, icons, the clipboard and the properties dialog. Search fills the
''' keyword box, calls ProcessDirectory directly and returns the listed names sorted. Paths reads
''' the form's private path list through reflection, so tests can tie hits to full paths.
''' </summary>
Public Class SearchTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test gets its own folder and form, and
    ''' Dispose removes both.
    ''' </summary>
    ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
    ReadOnly form As New Form1()

    Public Sub New()
        form.Show()
        Directory.CreateDirectory(Path.Combine(folder, "sub"))
        File.WriteAllText(Path.Combine(folder, "report.txt"), "hello")
        ' Eight bytes of content give the size column its expected 8, and the uppercase name lets
        ' the case option leave this file out.
        File.WriteAllText(Path.Combine(folder, "Report2.TXT"), "12345678")
        File.WriteAllText(Path.Combine(folder, "notes.md"), "n")
        File.WriteAllText(Path.Combine(folder, "sub", "report_final.doc"), "x")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        Directory.Delete(folder, True)
    End Sub

    Private Function Field(name As String) As FieldInfo
        Return GetType(Form1).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance)
    End Function

    ''' <summary>Searches the test folder for the keyword as Button1 does, and returns the listed names.</summary>
    Private Function Search(keyword As String) As String()
        form.TextBox1.Text = keyword
        If form.RadioButton3.Checked = False Then Field("r").SetValue(form, New Regex(keyword))
        form.ProcessDirectory(folder, form.TextBox1.Text)
        ' Ordinal order puts uppercase before lowercase, so Report2.TXT sorts ahead of notes.md
        ' and report.txt in every expected array.
        Return form.ListView1.Items.Cast(Of ListViewItem)().Select(Function(item) item.Text).OrderBy(Function(name) name, StringComparer.Ordinal).ToArray()
    End Function

    Private ReadOnly Property Paths As List(Of String)
        Get
            Return CType(Field("mllist").GetValue(form), List(Of String))
        End Get
    End Property

    <Fact>
    Public Sub SearchListsHitsInSubfoldersByFileNameWithSizeAndAccessTime()
        Assert.Equal({"Report2.TXT", "report.txt", "report_final.doc"}, Search("report"))
        Dim hit = form.ListView1.Items.Cast(Of ListViewItem)().Single(Function(item) item.Text = "Report2.TXT")
        Assert.Equal("8", hit.SubItems(1).Text)
        Assert.Equal(CStr(File.GetLastAccessTime(Path.Combine(folder, "Report2.TXT"))), hit.SubItems(2).Text)
        Assert.Contains(Path.Combine(folder, "sub", "report_final.doc"), Paths)
    End Sub

    ''' <summary>
    ''' In the last row, "note" finds nothing under RadioButton4 even though notes.md starts with
    ''' it, so a partial pattern is not enough.
    ''' </summary>
    <Theory>
    <InlineData("CheckBox3", "report", "report.txt report_final.doc")>
    <InlineData("CheckBox4", "sub", "report_final.doc")>
    <InlineData("CheckBox5", "rep*2", "Report2.TXT")>
    <InlineData("RadioButton4", "report.*", "report.txt report_final.doc")>
    <InlineData("RadioButton4", "note", "")>
    Public Sub OptionsNarrowTheMatch(optionName As String, keyword As String, expected As String)
        ' Late binding sets Checked on either a CheckBox or a RadioButton found anywhere in the
        ' form's control tree.
        Dim control As Object = form.Controls.Find(optionName, True)(0)
        control.Checked = True
        Assert.Equal(expected.Split({" "c}, StringSplitOptions.RemoveEmptyEntries), Search(keyword))
    End Sub

    <Fact>
    Public Sub WithoutFileNameConditionEveryFileIsListed()
        form.CheckBox2.Checked = False
        Assert.Equal({"Report2.TXT", "notes.md", "report.txt", "report_final.doc"}, Search("report"))
    End Sub

    <Fact>
    Public Sub TimeRangeKeepsFilesLastAccessedBetweenThePickersEndDayIncluded()
        ' Report2.TXT is accessed at noon on the end picker's day, so its presence in the results
        ' shows that the end day counts in full.
        File.SetLastAccessTime(Path.Combine(folder, "report.txt"), New Date(2020, 6, 1, 12, 0, 0))
        File.SetLastAccessTime(Path.Combine(folder, "Report2.TXT"), New Date(2020, 12, 31, 12, 0, 0))
        form.CheckBox1.Checked = True
        form.DateTimePicker1.Value = New Date(2020, 1, 1)
        form.DateTimePicker2.Value = New Date(2020, 12, 31)
        Assert.Equal({"Report2.TXT", "report.txt"}, Search("report"))
        form.DateTimePicker2.Value = New Date(2020, 6, 1)
        form.DateTimePicker1.Value = New Date(2020, 6, 1)
        ' kaishi runs after both pickers move to the same day, and the next search keeps only the
        ' file accessed on that day.
        form.kaishi()
        Assert.Equal({"report.txt"}, Search("report"))
    End Sub

    <Fact>
    Public Sub SearchThreadAddsHitsOnTheWindowThreadOnly()
        Dim worker As New Threading.Thread(Sub() form.ProcessDirectory(folder, "report"))
        worker.Start()
        ' The worker cannot finish while this thread is blocked and nothing is listed yet, so hits
        ' are added through the window thread. Pumping messages lets the worker complete with
        ' three hits.
        Assert.False(worker.Join(1000))
        Assert.Equal(0, form.ListView1.Items.Count)
        Do While worker.IsAlive
            Application.DoEvents()
        Loop
        Assert.Equal(3, form.ListView1.Items.Count)
    End Sub

    <Fact>
    Public Sub BadRegexIsReportedAndStartsNoSearch()
        form.RadioButton2.Checked = True
        form.RadioButton4.Checked = True
        form.TextBox1.Text = "report("
        Dim caption As String = Nothing
        ' Every 100 ms the timer looks for any other open form, records its caption and closes it,
        ' so the blocking click can return.
        Using timer As New Windows.Forms.Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       Dim shown = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(open) open IsNot form)
                                       If shown Is Nothing Then Return
                                       caption = shown.Text
                                       shown.Close()
                                   End Sub
            timer.Start()
            form.Button1.PerformClick()
        End Using
        Assert.Equal("错误！", caption)
        ' "report(" has an unbalanced parenthesis, which Regex rejects. The check on th1 confirms
        ' that the click went no further than the error.
        Assert.Null(form.th1)
    End Sub

    <Fact>
    Public Sub FileGoneSinceTheListingGetsABlankIcon()
        ' gone.txt is never created, yet a 16 by 16 image still comes back.
        Assert.Equal(New Drawing.Size(16, 16), GetItemBitmap.GetIcon(Path.Combine(folder, "gone.txt")).Size)
    End Sub

    <Fact>
    Public Sub CopyAndCutPutTheSelectedHitOnTheClipboard()
        Search("report")
        form.ListView1.Items(0).Selected = True
        ' Paths follows listing order, so index 0 is the path behind the first item, not the first
        ' sorted name.
        Dim first = Paths(0)
        form.复制ToolStripMenuItem.PerformClick()
        Assert.Equal({first}, Clipboard.GetFileDropList().Cast(Of String)())
        form.ListView1.Items(1).Selected = True
        form.ListView1.Items(0).Selected = False
        Dim second = Paths(1)
        form.剪切ToolStripMenuItem.PerformClick()
        Assert.Equal({second}, Clipboard.GetData(DataFormats.FileDrop))
        ' A first byte of 2 in Preferred DropEffect is the shell's move effect, which marks the
        ' data as cut rather than copied.
        Assert.Equal(2, CType(Clipboard.GetData("Preferred DropEffect"), MemoryStream).ToArray()(0))
        Assert.Equal(2, form.ListView1.Items.Count)
        ' Cutting also drops the hit from both the list view and the path list.
        Assert.DoesNotContain(second, Paths)
    End Sub

    <Fact>
    Public Sub PropertiesReachTheShellWithTheHitsPath()
        Search("notes")
        form.ListView1.Items(0).Selected = True
        form.属性ToolStripMenuItem.PerformClick()
        ' The shell call succeeds for an existing file and fails once that file is deleted.
        Assert.True(getshuxing.ShowProperties(form.Handle, Paths(0)))
        File.Delete(Paths(0))
        Assert.False(getshuxing.ShowProperties(form.Handle, Paths(0)))
    End Sub

End Class
