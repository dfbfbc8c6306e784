<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Programm
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Programm))
        Me.Messwert = New System.Windows.Forms.Label()
        Me.Einheit = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Port = New System.Windows.Forms.Label()
        Me.COM = New System.Windows.Forms.Label()
        Me.Status = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Messwert
        '
        Me.Messwert.AutoSize = True
        Me.Messwert.Location = New System.Drawing.Point(25, 26)
        Me.Messwert.Name = "Messwert"
        Me.Messwert.Size = New System.Drawing.Size(52, 13)
        Me.Messwert.TabIndex = 0
        Me.Messwert.Text = "Messwert"
        '
        'Einheit
        '
        Me.Einheit.AutoSize = True
        Me.Einheit.Location = New System.Drawing.Point(204, 26)
        Me.Einheit.Name = "Einheit"
        Me.Einheit.Size = New System.Drawing.Size(39, 13)
        Me.Einheit.TabIndex = 1
        Me.Einheit.Text = "Einheit"
        '
        'Timer1
        '
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Messwert)
        Me.GroupBox1.Controls.Add(Me.Einheit)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(292, 64)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'Port
        '
        Me.Port.AutoSize = True
        Me.Port.Location = New System.Drawing.Point(38, 83)
        Me.Port.Name = "Port"
        Me.Port.Size = New System.Drawing.Size(10, 13)
        Me.Port.TabIndex = 3
        Me.Port.Text = "-"
        '
        'COM
        '
        Me.COM.AutoSize = True
        Me.COM.Location = New System.Drawing.Point(12, 83)
        Me.COM.Name = "COM"
        Me.COM.Size = New System.Drawing.Size(31, 13)
        Me.COM.TabIndex = 4
        Me.COM.Text = "COM"
        '
        'Status
        '
        Me.Status.AutoSize = True
        Me.Status.Location = New System.Drawing.Point(46, 83)
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(37, 13)
        Me.Status.TabIndex = 5
        Me.Status.Text = "Status"
        '
        'Programm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(318, 105)
        Me.Controls.Add(Me.Status)
        Me.Controls.Add(Me.COM)
        Me.Controls.Add(Me.Port)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Programm"
        Me.Text = "GSV Beispielprogramm"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Messwert As System.Windows.Forms.Label
    Friend WithEvents Einheit As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Port As System.Windows.Forms.Label
    Friend WithEvents COM As System.Windows.Forms.Label
    Friend WithEvents Status As System.Windows.Forms.Label

End Class
