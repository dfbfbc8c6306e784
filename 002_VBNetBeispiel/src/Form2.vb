''' <summary>
''' Reads values from the MEGSV library and shows them as a scaled value with a unit on the form. On
''' load, the code sets the value passed to every library call to 1 and activates it with buffer
''' size 1000. Only on success does it fetch the frequency, unit index and norm factor into shared
''' fields, then show a first reading. Timer1 repeats the reading, and closing the form calls
''' GSVrelease.
''' </summary>
Public Class Form2
    Public Const GSV_OK As Long = 0
    Public Const GSV_ERROR As Long = -1
    Public Const GSV_TRUE As Long = 1
    Public Const GSV_MEMORY_OK As Byte = 0
    Public Const GSV_MEMORY_OK_FUNCTION As Byte = 1
    Public Const GSV_MEMORY_ERROR_ABORT As Byte = 255
    Public Const GSV_MEMORY_ERROR_SEVERE As Byte = 16
    Public Const GSV_MEMORY_ERROR_NA As Byte = 17
    Public Const GSV_MEMORY_ERROR_DATA As Byte = 18
    Public Const GSV_ACTEX_FLAG_BAUDRATE As Long = 1

    Private no As Short
    Private Unit As Integer
    Private Norm As Double
    Private Freq As Double
    Private endMW As Double
    Private mw As Double
    ''' <summary>
    ''' Indexed by the Unit value from GSVDispGetUnit, so a Unit outside 0 to 18 raises
    ''' IndexOutOfRangeException when the label is set.
    ''' </summary>
    Dim UnitNames As String() = {"mV/V", "kg", "g", "N", "cN", "V", "μm/m", "", "t", "kN", "lb", "oz", "kp", "lbf", "pdl", "mm", "m", "cNm", "Nm"}

    Declare Function GSVactivate Lib "MEGSV" Alias "#10" (ByVal no As Int32, ByVal buffersize As Int32) As Int32

    Declare Function GSVread Lib "MEGSV" Alias "#21" (ByVal no As Int32, ByRef ad As Double) As Int32

    Declare Function GSVDispGetUnit Lib "MEGSV" Alias "#127" (ByVal no As Int32) As Int32

    Declare Function GSVDispGetNorm Lib "MEGSV" Alias "#126" (ByVal no As Int32) As Double

    Declare Function GSVreceived Lib "MEGSV" Alias "#20" (ByVal no As Int32) As Int32

    Declare Sub GSVrelease Lib "MEGSV" Alias "#11" (ByVal no As Int32)

    Declare Function GSVgetFreq Lib "MEGSV" Alias "#51" (ByVal no As Int32) As Double


    'Hauptprogramm mit Aufruf der anderen Sub-Routinen
    Private Sub Hauptprogramm(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Initialisierung_der_Variablen()
        If GSVactivate(no, 1000) = GSV_OK Then
            Freqholen()
            Unitholen()
            Normholen()
            Messwert_Port1()
        End If
    End Sub
    'Initialisierung der verwendeten Variablen
    Private Sub Initialisierung_der_Variablen()
        no = 1
    End Sub

    Private Sub Freqholen()
        Freq = GSVgetFreq(no)
        ' Twice the library frequency becomes the tick interval in milliseconds, e.g. Freq 50
        ' gives 100; a product rounding below 1 makes this assignment throw.
        Timer1.Interval = Freq * 2
        Timer1.Enabled = True
    End Sub

    Private Sub Unitholen()
        Unit = GSVDispGetUnit(no)
    End Sub

    Private Sub Normholen()
        Norm = GSVDispGetNorm(no)
    End Sub

    Private Sub Messwert_Port1()
        ' mw is filled by reference; any return other than GSV_TRUE leaves both labels showing the
        ' previous reading.
        If GSVread(no, mw) = GSV_TRUE Then
            endMW = (mw * Norm)
            Label1.Text = endMW

            Label2.Text = UnitNames(Unit)
        End If

    End Sub

    Private Sub Fenster_zu_GSVrelease(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        GSVrelease(no)
        MessageBox.Show("GSVrelease durchgeführt")
    End Sub

    Private Sub Timer_Port1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Call Messwert_Port1()
    End Sub

End Class
