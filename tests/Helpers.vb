''' <summary>
''' What the tests share: the device file on COM1 for the MEGSV stand-in, the message loop, the
''' forms' labels, and the message box that a form shows when it closes.
''' </summary>
Module Helpers
    ''' <summary>Writes the device file for COM1 and points MEGSV_COM1 at it.</summary>
    Sub Connect(ParamArray lines As String())
        Dim device = Path.Combine(Path.GetTempPath(), "MEGSV_COM1.txt")
        File.WriteAllLines(device, lines)
        Environment.SetEnvironmentVariable("MEGSV_COM1", device)
    End Sub

    Sub Pump(milliseconds As Integer)
        Dim stopAt = Date.Now.AddMilliseconds(milliseconds)
        While Date.Now < stopAt
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    Function Shown(form As Form) As Form
        form.Show()
        Return form
    End Function

    Function TextOf(form As Form, control As String) As String
        Return form.Controls.Find(control, True)(0).Text
    End Function

    ''' <summary>
    ''' Closes the form and returns the text of the message box it shows, which a timer closes.
    ''' Mono's message box is a form that keeps its text in the field msgbox_text.
    ''' </summary>
    Function CloseAndReadMessage(form As Form) As String
        Dim message As String = Nothing
        Dim closer As New Timer With {.Interval = 50}
        AddHandler closer.Tick,
            Sub()
                Dim box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                If box Is Nothing Then Return
                message = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)
                box.Close()
            End Sub
        closer.Start()
        form.Close()
        closer.Dispose()
        Return message
    End Function

    ''' <summary>Closes the forms a test left open, so that it releases the port even when it fails.</summary>
    Sub CloseAll()
        For Each form In Application.OpenForms.Cast(Of Form)().ToList()
            CloseAndReadMessage(form)
        Next
    End Sub
End Module
