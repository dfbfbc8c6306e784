Public Class Programm
    Private no As Int16 'Variable zur Identifizierung des Ports

    'Arrays
    Private Unit As Integer 'Eine Gewichtseinheit in der 1 bis 19 steht
    Private Norm As Double 'Der Faktor zum Gewicht
    Private Freq As Double 'Frequenz abgefragt in ms
    Private endMW As Double 'Endwert Messwert
    Private mw As Double
    Private UnitNames() As String = {"mV/V", "kg", "g", "N", "cN", "V", "μm/m", "", "t", "kN", "lb", "oz", "kp", "lbf", "pdl", "mm", "m", "cNm", "Nm"}

    'Initialisierung des Hauptprogramms
    Private Sub Hauptprogramm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        'Aufrufe der Initialisierungsunterprogramme

        Initialisierung_der_Variablen()
        'Öffnen der Module
        If MEGSV.GSVactivate(no, 1000) = 0 Then
        Freqholen()
        ' Unit and Norm must be fetched before the first read, which uses both.
        Unitholen()
        Normholen()
        Messwert_Port1()
        Port.Text = no
        Status.Text = ": OK"
        Else
            Port.Text = no
            Status.Text = ": Fehler"
        End If

    End Sub

    Private Sub Initialisierung_der_Variablen()
        ' Set before GSVactivate. It is also shown after "COM".
        no = 1
    End Sub

    ''''''''''''''''''''''Bestimmen der Freqenz''''''''''''''''''''''''''''''''''
    Private Sub Freqholen()
        Freq = GSVgetFreq(no)
        ' Ticks at twice the value GSVgetFreq returns, e.g. 50 gives 100 ms. A value that rounds
        ' to 0 or less makes the Interval setter throw.
        Timer1.Interval = Freq * 2
        Timer1.Enabled = True
    End Sub

    ''''''''''''''''''''''Bestimmen der Einheit''''''''''''''''''''''''''''''''''
    Private Sub Unitholen()
        Unit = GSVDispGetUnit(no)
    End Sub

    ''''''''''''''''''''''Bestimmen der Norm'''''''''''''''''''''''''''''''''''''
    Private Sub Normholen()
        Norm = GSVDispGetNorm(no)
    End Sub

    ''''''''''''''''''''''Messwert holen von Port1'''''''''''''''''''''''''''''''
    Private Sub Messwert_Port1()
        ' On any other result the labels keep their last value.
        If GSVread(no, mw) = 1 Then
            ' e.g. mw 0.5 with Norm 4 shows 2.
            endMW = mw * Norm
            Messwert.Text = endMW
            ' Unit indexes this zero-based table of 19 entries, so only 0 to 18 work. Any
            ' other value throws.
            Einheit.Text = UnitNames(Unit)

        End If
    End Sub

    ''''''''''''''''''''''''''''''Programm beenden'''''''''''''''''''''''''''''''
    Private Sub Fenster_zu_GSVrelease(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Call GSVrelease(no)
        MessageBox.Show("GSVrelease durchgeführt")
    End Sub

    Private Sub Timer_Port1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Messwert_Port1()
    End Sub
End Class
