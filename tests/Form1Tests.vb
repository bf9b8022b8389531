Public Class Form1Tests
    Private Shared Function Shown() As WindowsApplication1.Form1
        Dim f As New WindowsApplication1.Form1
        f.Show()
        Return f
    End Function

    <Fact>
    Public Sub LoadWebpageSavesThePageAndShowsItsSize()
        Dim page() As Byte = Text.Encoding.ASCII.GetBytes(New String("x"c, 2500))
        Using server As New PageServer(New Dictionary(Of String, Byte()) From {{"/page.htm", page}})
            Dim f = Shown()
            Dim saved As String = Path.GetTempFileName()
            f.Controls("TextBox1").Text = server.Root & "page.htm"
            f.Controls("TextBox2").Text = saved
            CType(f.Controls("Button1"), Button).PerformClick()
            Assert.Equal(page, File.ReadAllBytes(saved))
            Assert.Equal("file size : 2500", f.Controls("TextBox3").Text)
            f.Close()
            File.Delete(saved)
        End Using
    End Sub
End Class
