''' <summary>
''' Runs the same checks on Programm, which also shows port 1 and a status of ': OK' or ': Fehler'
''' depending on whether the device could be activated.
''' </summary>
Public Class ProgrammTests
    Implements IDisposable

    ''' <summary>
    ''' Closing every open form after each test releases COM1 even when an assertion failed.
    ''' </summary>
    Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
    End Sub

    <Fact>
    Sub ShowsThePortAndEachReadingTimesNormWithItsUnitAndKeepsTheLast()
        Connect("5 3 2.5", "0.8", "1.25", "2")
        Dim form = Shown(New GSV_Beispielprogramm.Programm())
        Assert.Equal("1", TextOf(form, "Port"))
        Assert.Equal(": OK", TextOf(form, "Status"))
        Assert.Equal("2", TextOf(form, "Messwert"))
        Assert.Equal("N", TextOf(form, "Einheit"))
        Pump(500)
        Assert.Equal("5", TextOf(form, "Messwert"))
    End Sub

    <Fact>
    Sub ShowsFehlerWhenThePortCannotBeActivated()
        ' Pointing MEGSV_COM1 at a missing file makes activation fail.
        Environment.SetEnvironmentVariable("MEGSV_COM1", "/nonexistent/MEGSV_COM1.txt")
        Dim form = Shown(New GSV_Beispielprogramm.Programm())
        Assert.Equal("1", TextOf(form, "Port"))
        Assert.Equal(": Fehler", TextOf(form, "Status"))
        Assert.Equal("Messwert", TextOf(form, "Messwert"))
    End Sub

    <Fact>
    Sub ClosingShowsTheMessageAndReleasesThePort()
        Connect("5 1 4", "0.5")
        Assert.Equal("GSVrelease durchgeführt", CloseAndReadMessage(Shown(New GSV_Beispielprogramm.Programm())))
        ' ': OK' here shows that closing the first form released the port.
        Dim again = Shown(New GSV_Beispielprogramm.Programm())
        Assert.Equal(": OK", TextOf(again, "Status"))
    End Sub
End Class
