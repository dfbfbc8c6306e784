''' <summary>
''' Checks Form2 against a device file on COM1: readings appear with their unit, the labels keep
''' their design text when activation fails, and closing releases the port.
''' </summary>
Public Class Form2Tests
    Implements IDisposable

    Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
    End Sub

    <Fact>
    Sub ShowsEachReadingTimesNormWithItsUnitAndKeepsTheLast()
        Connect("5 3 2.5", "0.8", "1.25", "2")
        Dim form = Shown(New VB.Net_Beispiel.Form2())
        Assert.Equal("2", TextOf(form, "Label1"))
        Assert.Equal("N", TextOf(form, "Label2"))
        ' Half a second of message pumping lets later readings replace the first shown value.
        Pump(500)
        Assert.Equal("5", TextOf(form, "Label1"))
    End Sub

    <Fact>
    Sub LeavesTheLabelsWhenThePortCannotBeActivated()
        ' A missing device file makes activation fail.
        Environment.SetEnvironmentVariable("MEGSV_COM1", "/nonexistent/MEGSV_COM1.txt")
        Dim form = Shown(New VB.Net_Beispiel.Form2())
        Assert.Equal("Messwert", TextOf(form, "Label1"))
        Assert.Equal("Einheit", TextOf(form, "Label2"))
    End Sub

    <Fact>
    Sub ClosingShowsTheMessageAndReleasesThePort()
        Connect("5 1 4", "0.5")
        Assert.Equal("GSVrelease durchgeführt", CloseAndReadMessage(Shown(New VB.Net_Beispiel.Form2())))
        ' The second form can read again only if the first one released the port when it closed.
        Dim again = Shown(New VB.Net_Beispiel.Form2())
        Assert.Equal("2", TextOf(again, "Label1"))
    End Sub
End Class
