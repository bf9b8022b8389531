''' <summary>
''' Drives Form1 through its buttons and checks the text boxes and files that result, serving pages
''' from a local PageServer where a download is needed. Shown and LoadedWebpage set up a visible
''' form, optionally with a page already saved by Button1; each test then clicks further buttons and
''' compares TextBox3 or the saved files with exact expected values. Each test deletes the files it
''' made and closes the form it opened.
''' </summary>
Public Class Form1Tests
    Private Shared Function Shown() As WindowsApplication1.Form1
        ' The form is shown because PerformClick raises Click only on a button that can be
        ' selected, which needs a visible form.
        Dim f As New WindowsApplication1.Form1
        f.Show()
        Return f
    End Function

    ' Shows Form1 and clicks "load webpage" on the page, served on 127.0.0.1, into the file saved.
    Private Shared Function LoadedWebpage(page() As Byte, saved As String) As WindowsApplication1.Form1
        ' The server is disposed as soon as this returns, so the click must finish downloading
        ' before PerformClick returns.
        Using server As New PageServer(New Dictionary(Of String, Byte()) From {{"/page.htm", page}})
            Dim f = Shown()
            f.Controls("TextBox1").Text = server.Root & "page.htm"
            f.Controls("TextBox2").Text = saved
            CType(f.Controls("Button1"), Button).PerformClick()
            Return f
        End Using
    End Function

    <Fact>
    Public Sub LoadWebpageSavesThePageAndShowsItsSize()
        ' 2500 bytes of "x" make the expected size text "file size : 2500" easy to check.
        Dim page() As Byte = Text.Encoding.ASCII.GetBytes(New String("x"c, 2500))
        Dim saved As String = Path.GetTempFileName()
        Dim f = LoadedWebpage(page, saved)
        Assert.Equal(page, File.ReadAllBytes(saved))
        Assert.Equal("file size : 2500", f.Controls("TextBox3").Text)
        f.Close()
        File.Delete(saved)
    End Sub

    <Fact>
    Public Sub CheckImageTagListsOnlyTheChosenAddresses()
        ' Builds three lines whose image addresses end in 0, 1 and 2; with TextBox4 and TextBox5
        ' as Form1 leaves them, only the addresses numbered 1 and 2 are expected.
        Dim page As String = String.Concat(Enumerable.Range(0, 3).Select(
            Function(i) "<p><img src=""http://127.0.0.1/" & i & ".gif"" alt=x></p>" & vbCrLf))
        Dim saved As String = Path.GetTempFileName()
        Dim f = LoadedWebpage(Text.Encoding.ASCII.GetBytes(page), saved)
        CType(f.Controls("Button2"), Button).PerformClick()
        Assert.Equal("http://127.0.0.1/1.gif" & vbCrLf & "http://127.0.0.1/2.gif" & vbCrLf, f.Controls("TextBox3").Text)
        f.Close()
        File.Delete(saved)
    End Sub

    <Fact>
    Public Sub CheckImageTagReadsTheFirstHttpTagOfALineFollowedByASpaceAndNumbersThemFromZero()
        Dim saved As String = Path.GetTempFileName()
        ' Only lines whose first tag has an http address followed by a space count: the lines for
        ' 0.gif, 1.gif, 2.gif and 3.gif take numbers 0 to 3, so the range 1 to 2 gives 1.gif and
        ' 2.gif, not second.gif, r.gif or nospace.gif.
        File.WriteAllLines(saved, {
            "<img src=""http://h/0.gif"" alt=""zero"">",
            "<img src=""http://h/1.gif"" width=1><img src=""http://h/second.gif"" alt=x>",
            "<img src=""rel/r.gif"" alt=x>",
            "<img src=""http://h/nospace.gif"">",
            "<img src=""http://h/2.gif"" alt=x>",
            "<img src=""http://h/3.gif"" alt=x>"})
        Dim f = Shown()
        f.Controls("TextBox2").Text = saved
        f.Controls("TextBox4").Text = "1"
        f.Controls("TextBox5").Text = "2"
        CType(f.Controls("Button2"), Button).PerformClick()
        Assert.Equal("http://h/1.gif" & vbCrLf & "http://h/2.gif" & vbCrLf, f.Controls("TextBox3").Text)
        f.Close()
        File.Delete(saved)
    End Sub

    <Fact>
    Public Sub LoadToComputerSavesEachLongHttpLineByItsPositionWithAFileNameExtension()
        Dim pages As New Dictionary(Of String, Byte()) From {
            {"/a.gif", {1, 2, 3}}, {"/b.png", {4, 5}}, {"/show.php/cat", {6}}}
        ' Files are named by line position, so the short "x.gif" line gets no file but still uses
        ' number 0001; "show.php/cat" is expected to give the extension "phpcat".
        Dim names() As String = {"c:\i0000.gif", "c:\i0001.gif", "c:\i0002.png", "c:\i0003.phpcat"}
        ' Leftover files from an earlier run are removed first so they cannot make the assertions
        ' pass.
        Array.ForEach(names, AddressOf File.Delete)
        Using server As New PageServer(pages)
            Dim f = Shown()
            f.Controls("TextBox3").Text = String.Join(vbCrLf, {server.Root & "a.gif", "x.gif", server.Root & "b.png", server.Root & "show.php/cat", "file size : 2500"})
            CType(f.Controls("Button3"), Button).PerformClick()
            Assert.Equal(pages("/a.gif"), File.ReadAllBytes(names(0)))
            Assert.False(File.Exists(names(1)))
            Assert.Equal(pages("/b.png"), File.ReadAllBytes(names(2)))
            Assert.Equal(pages("/show.php/cat"), File.ReadAllBytes(names(3)))
            f.Close()
        End Using
        Array.ForEach(names, AddressOf File.Delete)
    End Sub
End Class
