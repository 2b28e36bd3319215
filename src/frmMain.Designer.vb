<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnZip = New System.Windows.Forms.Button
        Me.btnUnZip = New System.Windows.Forms.Button
        Me.btnZipInfo = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(288, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "sevZIP40.DLL - Demo"
        '
        'btnZip
        '
        Me.btnZip.Location = New System.Drawing.Point(16, 48)
        Me.btnZip.Name = "btnZip"
        Me.btnZip.Size = New System.Drawing.Size(288, 24)
        Me.btnZip.TabIndex = 1
        Me.btnZip.Text = "Neues ZIP-Archiv erstellen"
        '
        'btnUnZip
        '
        Me.btnUnZip.Location = New System.Drawing.Point(16, 80)
        Me.btnUnZip.Name = "btnUnZip"
        Me.btnUnZip.Size = New System.Drawing.Size(288, 24)
        Me.btnUnZip.TabIndex = 2
        Me.btnUnZip.Text = "ZIP-Archiv entpacken"
        '
        'btnZipInfo
        '
        Me.btnZipInfo.Location = New System.Drawing.Point(16, 112)
        Me.btnZipInfo.Name = "btnZipInfo"
        Me.btnZipInfo.Size = New System.Drawing.Size(288, 24)
        Me.btnZipInfo.TabIndex = 3
        Me.btnZipInfo.Text = "ZIP-Archiv öffnen und bearbeiten"
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(320, 152)
        Me.Controls.Add(Me.btnZipInfo)
        Me.Controls.Add(Me.btnUnZip)
        Me.Controls.Add(Me.btnZip)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "sevZIP40 - DemoNET"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnZip As System.Windows.Forms.Button
    Friend WithEvents btnUnZip As System.Windows.Forms.Button
    Friend WithEvents btnZipInfo As System.Windows.Forms.Button
End Class
