Partial Public Class frmUnZip
    Inherits System.Windows.Forms.Form

#Region " Vom Windows Form Designer generierter Code "

    'Form überschreibt den Löschvorgang der Basisklasse, um Komponenten zu bereinigen.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblURL As System.Windows.Forms.LinkLabel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents imgLogo As System.Windows.Forms.PictureBox
    Friend WithEvents txtZIPArchiv As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents cmdFolder As System.Windows.Forms.Button
    Friend WithEvents txtFolder As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents optOverwrite_1 As System.Windows.Forms.RadioButton
    Friend WithEvents optOverwrite_0 As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents optOverwrite_2 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnAbort As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents txtStatus As System.Windows.Forms.TextBox
    Friend WithEvents btnUnzip As System.Windows.Forms.Button
    Friend WithEvents chkCheckZip As System.Windows.Forms.CheckBox
    Friend WithEvents lblFile As System.Windows.Forms.Label
    Friend WithEvents chkSubFolder As System.Windows.Forms.CheckBox
#End Region

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUnZip))
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblURL = New System.Windows.Forms.LinkLabel
        Me.Label7 = New System.Windows.Forms.Label
        Me.imgLogo = New System.Windows.Forms.PictureBox
        Me.txtZIPArchiv = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnOpen = New System.Windows.Forms.Button
        Me.cmdFolder = New System.Windows.Forms.Button
        Me.txtFolder = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.optOverwrite_1 = New System.Windows.Forms.RadioButton
        Me.optOverwrite_0 = New System.Windows.Forms.RadioButton
        Me.Label6 = New System.Windows.Forms.Label
        Me.optOverwrite_2 = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnAbort = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.btnUnzip = New System.Windows.Forms.Button
        Me.txtStatus = New System.Windows.Forms.TextBox
        Me.chkSubFolder = New System.Windows.Forms.CheckBox
        Me.chkCheckZip = New System.Windows.Forms.CheckBox
        Me.lblFile = New System.Windows.Forms.Label
        Me.Panel2.SuspendLayout()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Panel2.Controls.Add(Me.lblURL)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.imgLogo)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 391)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(614, 48)
        Me.Panel2.TabIndex = 19
        '
        'lblURL
        '
        Me.lblURL.Location = New System.Drawing.Point(120, 24)
        Me.lblURL.Name = "lblURL"
        Me.lblURL.Size = New System.Drawing.Size(152, 16)
        Me.lblURL.TabIndex = 7
        Me.lblURL.TabStop = True
        Me.lblURL.Text = "www.vendor.example"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(120, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(144, 16)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Tools & Components"
        Me.Label7.UseMnemonic = False
        '
        'imgLogo
        '
        Me.imgLogo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.imgLogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgLogo.Image = CType(resources.GetObject("imgLogo.Image"), System.Drawing.Image)
        Me.imgLogo.Location = New System.Drawing.Point(8, 7)
        Me.imgLogo.Name = "imgLogo"
        Me.imgLogo.Size = New System.Drawing.Size(92, 35)
        Me.imgLogo.TabIndex = 5
        Me.imgLogo.TabStop = False
        '
        'txtZIPArchiv
        '
        Me.txtZIPArchiv.Location = New System.Drawing.Point(168, 96)
        Me.txtZIPArchiv.Name = "txtZIPArchiv"
        Me.txtZIPArchiv.Size = New System.Drawing.Size(408, 21)
        Me.txtZIPArchiv.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(144, 21)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "ZIP-Archiv:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(614, 72)
        Me.Panel1.TabIndex = 16
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(112, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(488, 32)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Einfach das ZIP-Archiv auswählen, den Ziel-Ordner festlegen, in welchem die Dateie" & _
            "n entpackt werden sollen und auf ""Entpacken"" klicken."
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(112, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(488, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "ZIP-Archiv entpacken"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(16, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(63, 56)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'btnOpen
        '
        Me.btnOpen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOpen.Image = CType(resources.GetObject("btnOpen.Image"), System.Drawing.Image)
        Me.btnOpen.Location = New System.Drawing.Point(584, 93)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(23, 23)
        Me.btnOpen.TabIndex = 1
        Me.btnOpen.TabStop = False
        '
        'cmdFolder
        '
        Me.cmdFolder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFolder.Image = CType(resources.GetObject("cmdFolder.Image"), System.Drawing.Image)
        Me.cmdFolder.Location = New System.Drawing.Point(584, 118)
        Me.cmdFolder.Name = "cmdFolder"
        Me.cmdFolder.Size = New System.Drawing.Size(23, 23)
        Me.cmdFolder.TabIndex = 3
        Me.cmdFolder.TabStop = False
        '
        'txtFolder
        '
        Me.txtFolder.Location = New System.Drawing.Point(168, 120)
        Me.txtFolder.Name = "txtFolder"
        Me.txtFolder.ReadOnly = True
        Me.txtFolder.Size = New System.Drawing.Size(408, 21)
        Me.txtFolder.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(144, 21)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Extrahieren nach:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(168, 176)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(200, 21)
        Me.txtPassword.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 176)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 21)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "Passwort:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'optOverwrite_1
        '
        Me.optOverwrite_1.Location = New System.Drawing.Point(168, 240)
        Me.optOverwrite_1.Name = "optOverwrite_1"
        Me.optOverwrite_1.Size = New System.Drawing.Size(208, 21)
        Me.optOverwrite_1.TabIndex = 7
        Me.optOverwrite_1.Text = "immer überschreiben"
        '
        'optOverwrite_0
        '
        Me.optOverwrite_0.Checked = True
        Me.optOverwrite_0.Location = New System.Drawing.Point(168, 216)
        Me.optOverwrite_0.Name = "optOverwrite_0"
        Me.optOverwrite_0.Size = New System.Drawing.Size(208, 21)
        Me.optOverwrite_0.TabIndex = 6
        Me.optOverwrite_0.TabStop = True
        Me.optOverwrite_0.Text = "Dateien nie überschreiben"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 216)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(144, 21)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "Überschreib-Modus:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'optOverwrite_2
        '
        Me.optOverwrite_2.Location = New System.Drawing.Point(168, 264)
        Me.optOverwrite_2.Name = "optOverwrite_2"
        Me.optOverwrite_2.Size = New System.Drawing.Size(208, 21)
        Me.optOverwrite_2.TabIndex = 8
        Me.optOverwrite_2.Text = "Dialog einblenden"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnAbort)
        Me.GroupBox1.Controls.Add(Me.ProgressBar1)
        Me.GroupBox1.Location = New System.Drawing.Point(384, 240)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(216, 88)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ZIP-Status"
        Me.GroupBox1.Visible = False
        '
        'btnAbort
        '
        Me.btnAbort.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnAbort.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAbort.Location = New System.Drawing.Point(40, 56)
        Me.btnAbort.Name = "btnAbort"
        Me.btnAbort.Size = New System.Drawing.Size(128, 24)
        Me.btnAbort.TabIndex = 11
        Me.btnAbort.Text = "Abbrechen"
        Me.btnAbort.UseVisualStyleBackColor = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(8, 32)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(200, 16)
        Me.ProgressBar1.TabIndex = 0
        '
        'btnUnzip
        '
        Me.btnUnzip.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnUnzip.Enabled = False
        Me.btnUnzip.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUnzip.Location = New System.Drawing.Point(12, 326)
        Me.btnUnzip.Name = "btnUnzip"
        Me.btnUnzip.Size = New System.Drawing.Size(200, 24)
        Me.btnUnzip.TabIndex = 10
        Me.btnUnzip.Text = "ZIP-File jetzt entpacken"
        Me.btnUnzip.UseVisualStyleBackColor = False
        '
        'txtStatus
        '
        Me.txtStatus.Location = New System.Drawing.Point(488, 200)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.Size = New System.Drawing.Size(80, 21)
        Me.txtStatus.TabIndex = 5
        Me.txtStatus.Visible = False
        '
        'chkSubFolder
        '
        Me.chkSubFolder.Location = New System.Drawing.Point(168, 144)
        Me.chkSubFolder.Name = "chkSubFolder"
        Me.chkSubFolder.Size = New System.Drawing.Size(248, 24)
        Me.chkSubFolder.TabIndex = 4
        Me.chkSubFolder.Text = "Verzeichnisstruktur übernehmen"
        '
        'chkCheckZip
        '
        Me.chkCheckZip.AutoSize = True
        Me.chkCheckZip.Location = New System.Drawing.Point(12, 303)
        Me.chkCheckZip.Name = "chkCheckZip"
        Me.chkCheckZip.Size = New System.Drawing.Size(306, 17)
        Me.chkCheckZip.TabIndex = 9
        Me.chkCheckZip.Text = "Zip-Archiv vor dem Entpacken vollständig prüfen"
        Me.chkCheckZip.UseVisualStyleBackColor = True
        '
        'lblFile
        '
        Me.lblFile.BackColor = System.Drawing.SystemColors.Window
        Me.lblFile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFile.Location = New System.Drawing.Point(13, 365)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(586, 16)
        Me.lblFile.TabIndex = 27
        Me.lblFile.Text = "lblFile"
        Me.lblFile.Visible = False
        '
        'frmUnZip
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ClientSize = New System.Drawing.Size(614, 439)
        Me.Controls.Add(Me.lblFile)
        Me.Controls.Add(Me.chkCheckZip)
        Me.Controls.Add(Me.chkSubFolder)
        Me.Controls.Add(Me.txtStatus)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnUnzip)
        Me.Controls.Add(Me.optOverwrite_2)
        Me.Controls.Add(Me.optOverwrite_1)
        Me.Controls.Add(Me.optOverwrite_0)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmdFolder)
        Me.Controls.Add(Me.txtFolder)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnOpen)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.txtZIPArchiv)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUnZip"
        Me.Text = "ZIP-Archiv entpacken"
        Me.Panel2.ResumeLayout(False)
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
