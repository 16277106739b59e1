''' <summary>
''' Resizes either one image file or every image in a folder, and saves the copies in a chosen
''' format to a destination folder. Rb1 selects single-file mode and Rb2 folder mode. Button1 and
''' Button2 fill the source path in Text1 and the destination in Text2, Text3 and Text4 take width
''' and height, c1 picks pixels or percent, and c3 picks the format. Button3 checks the inputs,
''' loads each source into Picture and calls rsz, which scales Picture.Image and sets the shared
''' field ok to 1 when it saves.
''' </summary>
Public Class Form1
    Dim format As System.Drawing.Imaging.ImageFormat
    Dim img As Image
    Dim ok As Integer

    ''' <summary>
    ''' These defaults make rsz read Text3 and Text4 as pixel sizes and save as JPEG until the user
    ''' changes the combo boxes.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        c1.Text = "Pixels"
        c3.Text = "Jpg"
        WebBrowser1.Navigate("http://www.sampletools.example/info.php?n=imre")
    End Sub

    ''' <summary>
    ''' Clearing both paths keeps a folder path from being treated as a file when the mode switches,
    ''' and the reverse.
    ''' </summary>
    Private Sub Rb1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rb1.CheckedChanged
        Text1.Text = ""
        Text2.Text = ""
        Picture.Image = p1.Image
    End Sub

    Private Sub Rb2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rb2.CheckedChanged
        Text1.Text = ""
        Text2.Text = ""
        Picture.Image = p.Image
    End Sub

    ''' <summary>
    ''' In file mode the image is loaded into Picture at once, because rsz scales Picture.Image
    ''' rather than rereading the path.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Rb1.Checked Then
            dfile.ShowDialog()
            Text1.Text = dfile.FileName
            If Not Text1.Text = "" Then Picture.Image = Image.FromFile(Text1.Text)
        Else
            folder.ShowDialog()
            Text1.Text = folder.SelectedPath
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        folder.ShowDialog()
        Text2.Text = folder.SelectedPath
    End Sub

    ''' <summary>
    ''' Only digits and control keys such as Backspace are let through, so typed input stays a
    ''' non-negative whole number.
    ''' </summary>
    Private Sub Text3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text3.KeyPress
        If Not Char.IsControl(e.KeyChar) And Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Text4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text4.KeyPress
        If Not Char.IsControl(e.KeyChar) And Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Shell("explorer.exe http://www.sampletools.example", AppWinStyle.MinimizedFocus)
    End Sub

    Public Sub rsz(ByVal pic As String)
        Dim fileName As String
        ' For example, "C:\pics\cat.photo.jpg" becomes "cat.photo.jpg" and then "cat.photo". A
        ' name with no dot makes LastIndexOf return -1, and Substring then throws.
        fileName = pic.Substring(pic.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1)
        fileName = fileName.Substring(0, fileName.LastIndexOf("."))
        ' The test uses the first three letters of c3, lowercased, so "Tiff" checks for ".tif".
        ' The suffix is added once, without checking whether the new name exists.
        If System.IO.File.Exists(Text2.Text & IO.Path.DirectorySeparatorChar & fileName & "." & c3.Text.Substring(0, 3).ToLower()) Then
            fileName += "_renamed"
        End If
        Dim w, h As Integer
        ' In percent mode an 800x600 image with 50 and 25 gives 400x150. A result of 0 makes the
        ' Bitmap constructor throw.
        If c1.Text = "Pixels" Then
            w = CInt(Text3.Text)
            h = CInt(Text4.Text)
        Else
            w = CInt(Picture.Image.Width * Val(Text3.Text) / 100)
            h = CInt(Picture.Image.Height * Val(Text4.Text) / 100)
        End If
        ' The copy is drawn from whatever Picture shows, so the caller must load the source into
        ' Picture first.
        img = New Bitmap(Picture.Image, w, h)
        ' If c3 matches none of the seven names, nothing is saved and ok keeps its value.
        If c3.Text = "Jpg" Then
            img.Save(Text2.Text & IO.Path.DirectorySeparatorChar & fileName & ".jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
            ok = 1
        End If
        If c3.Text = "Bmp" Then
            img.Save(Text2.Text & IO.Path.DirectorySeparatorChar & fileName & ".bmp", System.Drawing.Imaging.ImageFormat.Bmp)
            ok = 1
        End If
        If c3.Text = "Gif" Then
            img.Save(Text2.Text & IO.Path.DirectorySeparatorChar & fileName & ".gif", System.Drawing.Imaging.ImageFormat.Gif)
            ok = 1
        End If
        If c3.Text = "Tiff" Then
            img.Save(Text2.Text & IO.Path.DirectorySeparatorChar & fileName & ".tif", System.Drawing.Imaging.ImageFormat.Tiff)
            ok = 1
        End If
        If c3.Text = "Png" Then
            img.Save(Text2.Text & IO.Path.DirectorySeparatorChar & fileName & ".png", System.Drawing.Imaging.ImageFormat.Png)
            ok = 1
        End If
        If c3.Text = "Emf" Then
            img.Save(Text2.Text & IO.Path.DirectorySeparatorChar & fileName & ".emf", System.Drawing.Imaging.ImageFormat.Emf)
            ok = 1
        End If
        If c3.Text = "Wmf" Then
            img.Save(Text2.Text & IO.Path.DirectorySeparatorChar & fileName & ".wmf", System.Drawing.Imaging.ImageFormat.Wmf)
            ok = 1
        End If
        img.Dispose()
    End Sub

    ''' <summary>
    ''' Controls are disabled because the loop calls DoEvents, which could otherwise start a second
    ''' run or change the source. Finally re-enables them even when a load or save throws; the
    ''' exception still leaves the handler.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' ok is reset so the final message reflects only this run.
        ok = 0
        Rb1.Enabled = False
        Rb2.Enabled = False
        Button1.Enabled = False
        Button2.Enabled = False
        Button3.Enabled = False
        Try
        If Text1.Text = "" Then
            MsgBox("Please select a source...", MsgBoxStyle.Information, "ImRe 3.0")
        ElseIf Text2.Text = "" Then
            MsgBox("Please select a destination...", MsgBoxStyle.Information, "ImRe 3.0")
        ElseIf Text3.Text = "" Then
            MsgBox("Please select a valid width...", MsgBoxStyle.Information, "ImRe 3.0")
        ElseIf Text4.Text = "" Then
            MsgBox("Please select a valid height...", MsgBoxStyle.Information, "ImRe 3.0")
        ElseIf Rb1.Checked Then
            rsz(Text1.Text)
            ' Not ok <> 1 means ok = 1.
            If Not ok <> 1 Then MsgBox("Image Resized", MsgBoxStyle.Information, "ImRe 3.0")
        Else
            Dim pic As String
            Dim lst As New System.Collections.Specialized.StringCollection
            lst.AddRange(IO.Directory.GetFiles(Text1.Text, "*.emf"))
            lst.AddRange(IO.Directory.GetFiles(Text1.Text, "*.wmf"))
            lst.AddRange(IO.Directory.GetFiles(Text1.Text, "*.jpg"))
            lst.AddRange(IO.Directory.GetFiles(Text1.Text, "*.bmp"))
            lst.AddRange(IO.Directory.GetFiles(Text1.Text, "*.gif"))
            lst.AddRange(IO.Directory.GetFiles(Text1.Text, "*.tif"))
            lst.AddRange(IO.Directory.GetFiles(Text1.Text, "*.png"))
            lst.AddRange(IO.Directory.GetFiles(Text1.Text, "*.jpe"))
            ' On Windows "*.jpe" and "*.tif" also match ".jpeg" and ".tiff", so those are added only once.
            lst.AddRange(Array.FindAll(IO.Directory.GetFiles(Text1.Text, "*.jpeg"), Function(f) Not lst.Contains(f)))
            lst.AddRange(Array.FindAll(IO.Directory.GetFiles(Text1.Text, "*.tiff"), Function(f) Not lst.Contains(f)))
            Dim enm As System.Collections.Specialized.StringEnumerator = lst.GetEnumerator
            While enm.MoveNext
                pic = enm.Current
                ' Lets Picture repaint and the window respond between files.
                Application.DoEvents()
                ' The old image is captured before replacement, because Image.FromFile keeps its
                ' file locked until the image is disposed.
                Dim shown As Image = Picture.Image
                Picture.Image = Image.FromFile(pic)
                ' The placeholder p.Image stays; each image that an earlier pass loaded is released.
                If shown IsNot p.Image Then shown.Dispose()
                rsz(pic)
            End While
            ' ok stays 0 when the folder held no matching files, which selects the second message.
            If Not ok <> 1 Then
                MsgBox("Images Resized", MsgBoxStyle.Information, "ImRe 3.0")
            Else
                MsgBox("No images to resize", MsgBoxStyle.Information, "ImRe 3.0")
            End If
        End If
        Finally
        Rb1.Enabled = True
        Rb2.Enabled = True
        Button1.Enabled = True
        Button2.Enabled = True
        Button3.Enabled = True
        End Try
    End Sub
End Class
