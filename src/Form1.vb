' A small downloader form that works in three steps, one per button. The first saves the text at
' the address in TextBox1 to the file named in TextBox2. The second scans that file for image
' links and lists those whose match index lies in the TextBox4 to TextBox5 range. The third
' downloads each listed link to a numbered file and opens Explorer on the last one saved.
Imports System.IO
Imports System.Net
Public Class Form1
    Dim fwrite As FileStream
    Dim webstream As Stream
    Dim req As WebRequest
    Dim resp As WebResponse


    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click


        Dim n As Integer = 0
        Dim buff(60000) As Byte
        req = WebRequest.Create(TextBox1.Text)
        fwrite = New FileStream(TextBox2.Text, FileMode.Create, FileAccess.Write)
        resp = req.GetResponse
        webstream = resp.GetResponseStream
        Dim totalload As Integer = 0
        While (True)
            ' Each read asks for at most 1000 bytes, and a return of 0 marks the end of the
            ' stream, so totalload is the sum of every chunk.
            n = webstream.Read(buff, 0, 1000)
            totalload += n
            If n = 0 Then Exit While
            fwrite.Write(buff, 0, n)

        End While
        TextBox3.Text = "file size : " & totalload
        resp.Close()
        fwrite.Close()



    End Sub

    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = "http://www.sanook.com/index.php"
        TextBox2.Text = "c:\data.htm"

    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        TextBox3.Text = ""
        Dim ft As New FileStream(TextBox2.Text, FileMode.Open)
        Dim fr As New StreamReader(ft, System.Text.Encoding.Default)
        Dim s() As String
        Dim i As Integer = 0
        While (fr.Peek >= 0)
            Dim sOne As String = fr.ReadLine
            sOne = Replace(sOne, """", "")
            s = Split(sOne, "<img src=")
            If s.Length > 1 Then
                ' Only the first image marker on each line is used, and a link counts only if a
                ' space follows it.
                s = Split(s(1), " ")
                If s.Length > 1 And Mid(s(0), 1, 4) = "http" Then
                    ' i counts every link that qualifies, starting at 0, and both range bounds are
                    ' inclusive.
                    If i >= CInt(TextBox4.Text) And i <= CInt(TextBox5.Text) Then
                        TextBox3.Text += s(0)
                        TextBox3.Text += ControlChars.NewLine
                    End If
                    i += 1
                End If

            End If


        End While
        ft.Close()
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Dim buff() As Byte
        Dim imagelist() As String = Split(TextBox3.Text, ControlChars.NewLine)
        Dim s As String = ""
        For i As Integer = 0 To imagelist.Length - 1
            If Len(imagelist(i)) > 10 And Mid(imagelist(i), 1, 4) = "http" Then
                Dim sa() As String = Split(imagelist(i), ".")
                ' The extension is the text after the last dot with invalid file-name characters
                ' removed, so a link ending in a.jpg gives jpg.
                Dim ext As String = String.Concat(sa(sa.Length - 1).Split(Path.GetInvalidFileNameChars()))
                ' i is the position in the list, so skipped lines leave gaps in the numbering; for
                ' example, i = 3 gives i0003.jpg.
                s = "c:\i" & Format(i, "0000") & "." & ext
                Dim imagereq As WebRequest = WebRequest.Create(imagelist(i))
                Dim wr As New FileStream(s, FileMode.Create, FileAccess.Write)
                Dim resp As WebResponse = imagereq.GetResponse
                Dim str As Stream = resp.GetResponseStream()
                Dim size As Integer = 0
                ReDim buff(8000)
                While (True)
                    size = str.Read(buff, 0, 1000)
                    If size = 0 Then Exit While
                    wr.Write(buff, 0, size)
                End While
                resp.Close()
                wr.Close()
            End If
        Next
        ' s still holds the path of the last image saved by the loop.
        Shell("explorer /select,""" & s & """")
    End Sub
End Class
