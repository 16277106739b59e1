''' <summary>
''' Each test gets its own source and destination folders, made when the instance is built and
''' deleted in Dispose. ProcessOne fills Form1 as single mode expects and presses Process, returning
''' the message texts shown. The tests then check the written files' sizes, formats and names, and
''' which images the form releases.
''' </summary>
Public Class ResizeTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so these folders never carry files between tests.
    ''' </summary>
    ReadOnly source As String = NewFolder()
    ReadOnly destination As String = NewFolder()

    Public Sub Dispose() Implements IDisposable.Dispose
        IO.Directory.Delete(source, True)
        IO.Directory.Delete(destination, True)
    End Sub

    ' Fills the form as a person does in single mode, where Browse loads the picture, and clicks Process.
    Private Function ProcessOne(f As ImRe.Form1, pic As String, w As String, h As String, units As String, kind As String) As List(Of String)
        f.Text1.Text = pic
        ' Percent sizes are taken from this preview, as the 801x5 case shows.
        f.Picture.Image = Image.FromFile(pic)
        f.Text2.Text = destination
        f.Text3.Text = w
        f.Text4.Text = h
        f.c1.Text = units
        f.c3.Text = kind
        Return Answering(Sub() f.Button3.PerformClick())
    End Function

    ''' <summary>
    ''' Disposing the loaded image frees the file, so Dispose can delete the folder.
    ''' </summary>
    Private Function SizeOf(path As String) As Size
        Using i = Image.FromFile(path)
            Return i.Size
        End Using
    End Function

    <Fact>
    Public Sub PixelsGiveTheExactSize()
        Using f = Open()
            Dim said = ProcessOne(f, RedPng(IO.Path.Combine(source, "red.png"), 80, 60), "40", "30", "Pixels", "Jpg")
            Assert.Equal({"Image Resized"}, said)
            Assert.Equal(New Size(40, 30), SizeOf(IO.Path.Combine(destination, "red.jpg")))
            Assert.True(f.Button3.Enabled)
            ' rsz releases the bitmap that it wrote.
            Dim written As Image = GetType(ImRe.Form1).GetField("img", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
            ' A disposed Image throws ArgumentException on Width, which is how the release is
            ' seen.
            Assert.Throws(Of ArgumentException)(Function() written.Width)
        End Using
    End Sub

    <Fact>
    Public Sub PercentScalesThePreviewAndRoundsAsCIntDoes()
        Using f = Open()
            ' 50% of 801x5 is 400.5x2.5. CInt rounds halves to even, giving 400x2.
            ProcessOne(f, RedPng(IO.Path.Combine(source, "wide.png"), 801, 5), "50", "50", "Percent", "Png")
            Assert.Equal(New Size(400, 2), SizeOf(IO.Path.Combine(destination, "wide.png")))
        End Using
    End Sub

    <Fact>
    Public Sub EachFormatWritesItsOwnExtensionAndData()
        ' Each entry holds the combo text, the expected extension and the expected data format.
        ' Emf and Wmf are expected to hold PNG data under their own extensions.
        Dim kinds = {("Jpg", "jpg", Imaging.ImageFormat.Jpeg), ("Bmp", "bmp", Imaging.ImageFormat.Bmp),
                     ("Gif", "gif", Imaging.ImageFormat.Gif), ("Tiff", "tif", Imaging.ImageFormat.Tiff),
                     ("Png", "png", Imaging.ImageFormat.Png),
                     ("Emf", "emf", Imaging.ImageFormat.Png), ("Wmf", "wmf", Imaging.ImageFormat.Png)}
        Dim pic = RedPng(IO.Path.Combine(source, "red.png"), 80, 60)
        Using f = Open()
            For Each kind In kinds
                ' Each kind writes a distinct extension, so no run is renamed.
                ProcessOne(f, pic, "8", "6", "Pixels", kind.Item1)
                Using written = Image.FromFile(IO.Path.Combine(destination, "red." & kind.Item2))
                    Assert.Equal(kind.Item3.Guid, written.RawFormat.Guid)
                End Using
            Next
        End Using
        ' One file per kind proves that no run wrote extra or renamed files.
        Assert.Equal(kinds.Length, IO.Directory.GetFiles(destination).Length)
    End Sub

    <Fact>
    Public Sub ASecondRunWithTheSameNameIsRenamed()
        Dim pic = RedPng(IO.Path.Combine(source, "red.png"), 80, 60)
        Using f = Open()
            ProcessOne(f, pic, "40", "30", "Pixels", "Tiff")
            ' The same name and extension again keeps the first file and adds _renamed before the
            ' extension.
            ProcessOne(f, pic, "20", "15", "Pixels", "Tiff")
        End Using
        Assert.Equal(New Size(40, 30), SizeOf(IO.Path.Combine(destination, "red.tif")))
        Assert.Equal(New Size(20, 15), SizeOf(IO.Path.Combine(destination, "red_renamed.tif")))
    End Sub

    <Fact>
    Public Sub AnEmptyOrZeroWidthWritesNothingAndKeepsTheButtons()
        Using f = Open()
            Dim said = ProcessOne(f, RedPng(IO.Path.Combine(source, "red.png"), 80, 60), "", "30", "Pixels", "Jpg")
            Assert.Equal({"Please select a valid width..."}, said)
            Assert.True(f.Button1.Enabled AndAlso f.Button2.Enabled AndAlso f.Button3.Enabled AndAlso f.Rb1.Enabled AndAlso f.Rb2.Enabled)
            ' A zero width is expected to throw out of the click rather than show a message.
            Assert.Throws(Of ArgumentException)(Sub() ProcessOne(f, IO.Path.Combine(source, "red.png"), "0", "30", "Pixels", "Jpg"))
            ' Neither the empty nor the zero width wrote a file.
            Assert.Empty(IO.Directory.GetFiles(destination))
            Assert.True(f.Button1.Enabled AndAlso f.Button2.Enabled AndAlso f.Button3.Enabled AndAlso f.Rb1.Enabled AndAlso f.Rb2.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub MultipleModeResizesTheFolderImagesOnly()
        ' A folder holding only a non-image counts as having no images.
        IO.File.WriteAllText(IO.Path.Combine(source, "note.txt"), "not an image")
        Using f = Open()
            ' Multiple mode takes a folder in Text1. Units and format stay at the defaults, Pixels
            ' and Jpg, hence the .jpg outputs.
            f.Rb2.Checked = True
            f.Text1.Text = source
            f.Text2.Text = destination
            f.Text3.Text = "10"
            f.Text4.Text = "10"
            Assert.Equal({"No images to resize"}, Answering(Sub() f.Button3.PerformClick()))
            Assert.Empty(IO.Directory.GetFiles(destination))

            RedPng(IO.Path.Combine(source, "a.png"), 80, 60)
            RedPng(IO.Path.Combine(source, "b.bmp"), 30, 20)
            ' A real metafile: an empty 21x11 EMF, its header and end records only.
            IO.File.WriteAllBytes(IO.Path.Combine(source, "c.emf"), Convert.FromBase64String(
                "AQAAAFgAAAAAAAAAAAAAABMAAAAJAAAAAAAAAAAAAAARAgAACAEAACBFTUYAAAEAbAAAAAIAAAABAAAAAAAAAAAAAAAAAAAAgAcAADgEAAD8AQAAHQEAAA4AAAAUAAAAAAAAAAAAAAAUAAAA"))
            Assert.Equal({"Images Resized"}, Answering(Sub() f.Button3.PerformClick()))
            ' A second run releases the image that the first one left in the preview.
            Dim shown = f.Picture.Image
            ' This second run over the same folder writes the _renamed copies.
            Answering(Sub() f.Button3.PerformClick())
            Assert.Throws(Of ArgumentException)(Function() shown.Width)
        End Using
        ' The PNG, BMP and EMF are each written twice as JPEG, and the text file not at all.
        Assert.Equal({"a.jpg", "a_renamed.jpg", "b.jpg", "b_renamed.jpg", "c.jpg", "c_renamed.jpg"}, IO.Directory.GetFiles(destination).Select(AddressOf IO.Path.GetFileName).OrderBy(Function(n) n))
    End Sub
End Class
