''' <summary>
''' Checks Form1's opening choices, the mode switch, digit-only size fields and a cancelled Browse
''' by driving the controls directly. Each test opens a fresh form through Open, so Load has already
''' set the combo boxes. Answering counts and closes any dialog that a click opens.
''' </summary>
Public Class FormTests
    <Fact>
    Public Sub StartChoosesPixelsAndJpg()
        Using f = Open()
            Assert.Equal("Pixels", f.c1.Text)
            Assert.Equal("Jpg", f.c3.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ModeSwitchEmptiesTheFieldsAndSwapsThePreview()
        Using f = Open()
            f.Text1.Text = "a"
            f.Text2.Text = "b"
            f.Rb2.Checked = True
            Assert.Equal("", f.Text1.Text)
            Assert.Equal("", f.Text2.Text)
            ' Multiple mode puts the form's own picture p into the preview by reference.
            Assert.NotNull(f.Picture.Image)
            Assert.Same(f.p.Image, f.Picture.Image)
            f.Rb1.Checked = True
            Assert.Null(f.Picture.Image)
        End Using
    End Sub

    <Fact>
    Public Sub WidthAndHeightTakeDigitsOnly()
        ' OnKeyPress is protected on Control, so reflection fetches it, and invoking it raises
        ' KeyPress as typing would.
        Dim press = GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Using f = Open()
            For Each box In {f.Text3, f.Text4}
                For Each c In {"a"c, "5"c, ControlChars.Back}
                    Dim e As New KeyPressEventArgs(c)
                    press.Invoke(box, {e})
                    ' Only the letter is marked Handled. The digit and Backspace reach the box.
                    Assert.Equal(c = "a"c, e.Handled)
                Next
            Next
        End Using
    End Sub

    <Fact>
    Public Sub CancelledBrowseLeavesSourceAndPreview()
        Using f = Open()
            ' One closed window means Browse opened its dialog and showed no message.
            Dim said = Answering(Sub() f.Button1.PerformClick())
            Assert.Equal(1, said.Count)
            Assert.Equal("", f.Text1.Text)
            Assert.Null(f.Picture.Image)
        End Using
    End Sub
End Class
