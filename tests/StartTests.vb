''' <summary>
''' Builds the main window and the about dialog, then checks the title, icon, picture and four link
''' labels that come from their resources.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub MainWindowAndAboutDialogLoadTheirResources()
        Using main As New Form1(), about As New Form2()
            Assert.Equal("快速文件搜索", main.Text)
            Assert.NotNull(main.Icon)
            Assert.NotNull(about.PictureBox1.Image)
            Assert.Equal(4, about.Controls.OfType(Of LinkLabel)().Count())
        End Using
    End Sub

End Class
