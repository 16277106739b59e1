' Test helpers: Form1 as the program opens it, and a closer for the message boxes and dialogs it shows.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Ui
    ' Shows a new Form1, so that its Load runs as at the program's start.
    Function Open() As ImRe.Form1
        Dim f As New ImRe.Form1
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ' Runs act while a timer closes each message box or dialog that it opens, as a person would
    ' with Cancel or OK. Returns what they said: a message box's text, else a dialog's title.
    Function Answering(act As Action) As List(Of String)
        Dim said As New List(Of String)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each shown As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If TypeOf shown Is ImRe.Form1 Then Continue For
                                   ' Mono's message box keeps its text in this field.
                                   Dim text = shown.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                   said.Add(If(text Is Nothing, shown.Text, CStr(text.GetValue(shown))))
                                   shown.Close()
                               Next
                           End Sub
        t.Start()
        Try
            act()
        Finally
            t.Stop()
        End Try
        Return said
    End Function

    ' A new empty folder for one test.
    Function NewFolder() As String
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "imre-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        Return dir
    End Function

    ' Writes a red PNG of the given size.
    Function RedPng(path As String, w As Integer, h As Integer) As String
        Using b As New Bitmap(w, h)
            Using g = Graphics.FromImage(b)
                g.Clear(Color.Red)
            End Using
            b.Save(path, Imaging.ImageFormat.Png)
        End Using
        Return path
    End Function
End Module
