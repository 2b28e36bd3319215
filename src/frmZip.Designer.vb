Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmZip
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtZIPArchiv As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents optZipFile As System.Windows.Forms.RadioButton
    Friend WithEvents optZipFolder As System.Windows.Forms.RadioButton
    Friend WithEvents txtSource As System.Windows.Forms.TextBox
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents txtStatus As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbCompression As System.Windows.Forms.ComboBox
    Friend WithEvents btnZIP As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents btnAbort As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents imgLogo As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblURL As System.Windows.Forms.LinkLabel
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents chkSubFolder As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkOnlyArchivFiles As System.Windows.Forms.CheckBox
    Friend WithEvents chkSystemFiles As System.Windows.Forms.CheckBox
    Friend WithEvents chkHiddenFiles As System.Windows.Forms.CheckBox
    Friend WithEvents chkResetArchivBit As System.Windows.Forms.CheckBox
    Friend WithEvents lstFiles As System.Windows.Forms.ListBox
    Friend WithEvents cmbEncryption As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtComment As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chkFolderLocation As System.Windows.Forms.CheckBox

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmZip))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtZIPArchiv = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.optZipFile = New System.Windows.Forms.RadioButton
        Me.optZipFolder = New System.Windows.Forms.RadioButton
        Me.txtSource = New System.Windows.Forms.TextBox
        Me.btnOpen = New System.Windows.Forms.Button
        Me.txtStatus = New System.Windows.Forms.TextBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbCompression = New System.Windows.Forms.ComboBox
        Me.btnZIP = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnAbort = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblURL = New System.Windows.Forms.LinkLabel
        Me.Label7 = New System.Windows.Forms.Label
        Me.imgLogo = New System.Windows.Forms.PictureBox
        Me.lstFiles = New System.Windows.Forms.ListBox
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnRemove = New System.Windows.Forms.Button
        Me.chkSubFolder = New System.Windows.Forms.CheckBox
        Me.chkFolderLocation = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkResetArchivBit = New System.Windows.Forms.CheckBox
        Me.chkHiddenFiles = New System.Windows.Forms.CheckBox
        Me.chkSystemFiles = New System.Windows.Forms.CheckBox
        Me.chkOnlyArchivFiles = New System.Windows.Forms.CheckBox
        Me.cmbEncryption = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtComment = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.Panel1.Size = New System.Drawing.Size(640, 72)
        Me.Panel1.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(112, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(488, 32)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Einfach die gewünschte Datei oder Ordner auswählen, optional Passwort eingeben, K" & _
            "ompressionsrate festlegen und auf ""ZIP erstellen"" klicken."
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(112, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(488, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Neues ZIP-Archiv erstellen"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(16, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(64, 46)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(144, 21)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "zu erstellendes Archiv:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtZIPArchiv
        '
        Me.txtZIPArchiv.Location = New System.Drawing.Point(168, 82)
        Me.txtZIPArchiv.Name = "txtZIPArchiv"
        Me.txtZIPArchiv.Size = New System.Drawing.Size(460, 21)
        Me.txtZIPArchiv.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 114)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(144, 21)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Datei / Ordnerauswahl:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'optZipFile
        '
        Me.optZipFile.Checked = True
        Me.optZipFile.Location = New System.Drawing.Point(168, 114)
        Me.optZipFile.Name = "optZipFile"
        Me.optZipFile.Size = New System.Drawing.Size(208, 21)
        Me.optZipFile.TabIndex = 3
        Me.optZipFile.TabStop = True
        Me.optZipFile.Text = "Einzelne Datei zippen"
        '
        'optZipFolder
        '
        Me.optZipFolder.Location = New System.Drawing.Point(168, 216)
        Me.optZipFolder.Name = "optZipFolder"
        Me.optZipFolder.Size = New System.Drawing.Size(208, 21)
        Me.optZipFolder.TabIndex = 7
        Me.optZipFolder.Text = "Gesamten Ordner zippen"
        '
        'txtSource
        '
        Me.txtSource.Location = New System.Drawing.Point(168, 240)
        Me.txtSource.Name = "txtSource"
        Me.txtSource.ReadOnly = True
        Me.txtSource.Size = New System.Drawing.Size(430, 21)
        Me.txtSource.TabIndex = 9
        '
        'btnOpen
        '
        Me.btnOpen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOpen.Image = CType(resources.GetObject("btnOpen.Image"), System.Drawing.Image)
        Me.btnOpen.Location = New System.Drawing.Point(605, 238)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(23, 23)
        Me.btnOpen.TabIndex = 10
        Me.btnOpen.TabStop = False
        '
        'txtStatus
        '
        Me.txtStatus.Location = New System.Drawing.Point(16, 160)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.Size = New System.Drawing.Size(80, 21)
        Me.txtStatus.TabIndex = 8
        Me.txtStatus.Visible = False
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(168, 272)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(238, 21)
        Me.txtPassword.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 272)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 21)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Passwort (optional):"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 326)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(144, 21)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Kompressionsrate:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbCompression
        '
        Me.cmbCompression.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCompression.Location = New System.Drawing.Point(168, 326)
        Me.cmbCompression.Name = "cmbCompression"
        Me.cmbCompression.Size = New System.Drawing.Size(238, 21)
        Me.cmbCompression.TabIndex = 13
        '
        'btnZIP
        '
        Me.btnZIP.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnZIP.Enabled = False
        Me.btnZIP.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnZIP.Location = New System.Drawing.Point(168, 457)
        Me.btnZIP.Name = "btnZIP"
        Me.btnZIP.Size = New System.Drawing.Size(238, 24)
        Me.btnZIP.TabIndex = 16
        Me.btnZIP.Text = "ZIP jetzt erstellen"
        Me.btnZIP.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnAbort)
        Me.GroupBox1.Controls.Add(Me.ProgressBar1)
        Me.GroupBox1.Location = New System.Drawing.Point(412, 398)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(216, 83)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ZIP-Status"
        Me.GroupBox1.Visible = False
        '
        'btnAbort
        '
        Me.btnAbort.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnAbort.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAbort.Location = New System.Drawing.Point(36, 53)
        Me.btnAbort.Name = "btnAbort"
        Me.btnAbort.Size = New System.Drawing.Size(128, 24)
        Me.btnAbort.TabIndex = 21
        Me.btnAbort.Text = "Abbrechen"
        Me.btnAbort.UseVisualStyleBackColor = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(6, 31)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(200, 16)
        Me.ProgressBar1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Panel2.Controls.Add(Me.lblURL)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.imgLogo)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 487)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(640, 48)
        Me.Panel2.TabIndex = 15
        '
        'lblURL
        '
        Me.lblURL.Location = New System.Drawing.Point(120, 24)
        Me.lblURL.Name = "lblURL"
        Me.lblURL.Size = New System.Drawing.Size(152, 16)
        Me.lblURL.TabIndex = 7
        Me.lblURL.TabStop = True
        Me.lblURL.Text = "www.vendor-site.example"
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
        'lstFiles
        '
        Me.lstFiles.Location = New System.Drawing.Point(168, 139)
        Me.lstFiles.Name = "lstFiles"
        Me.lstFiles.Size = New System.Drawing.Size(431, 69)
        Me.lstFiles.TabIndex = 4
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.Location = New System.Drawing.Point(605, 139)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(23, 23)
        Me.btnAdd.TabIndex = 5
        Me.btnAdd.TabStop = False
        '
        'btnRemove
        '
        Me.btnRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemove.Image = CType(resources.GetObject("btnRemove.Image"), System.Drawing.Image)
        Me.btnRemove.Location = New System.Drawing.Point(605, 171)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(23, 23)
        Me.btnRemove.TabIndex = 6
        Me.btnRemove.TabStop = False
        '
        'chkSubFolder
        '
        Me.chkSubFolder.Checked = True
        Me.chkSubFolder.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSubFolder.Location = New System.Drawing.Point(384, 216)
        Me.chkSubFolder.Name = "chkSubFolder"
        Me.chkSubFolder.Size = New System.Drawing.Size(192, 21)
        Me.chkSubFolder.TabIndex = 8
        Me.chkSubFolder.Text = "inkl. Unterordner"
        '
        'chkFolderLocation
        '
        Me.chkFolderLocation.Location = New System.Drawing.Point(168, 433)
        Me.chkFolderLocation.Name = "chkFolderLocation"
        Me.chkFolderLocation.Size = New System.Drawing.Size(192, 21)
        Me.chkFolderLocation.TabIndex = 15
        Me.chkFolderLocation.Text = "Pfadangaben speichern"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkResetArchivBit)
        Me.GroupBox2.Controls.Add(Me.chkHiddenFiles)
        Me.GroupBox2.Controls.Add(Me.chkSystemFiles)
        Me.GroupBox2.Controls.Add(Me.chkOnlyArchivFiles)
        Me.GroupBox2.Location = New System.Drawing.Point(412, 272)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(216, 120)
        Me.GroupBox2.TabIndex = 17
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Erweiterte Einstellungen"
        '
        'chkResetArchivBit
        '
        Me.chkResetArchivBit.Location = New System.Drawing.Point(8, 96)
        Me.chkResetArchivBit.Name = "chkResetArchivBit"
        Me.chkResetArchivBit.Size = New System.Drawing.Size(200, 16)
        Me.chkResetArchivBit.TabIndex = 21
        Me.chkResetArchivBit.Text = "Archiv-Bit zurücksetzen"
        '
        'chkHiddenFiles
        '
        Me.chkHiddenFiles.Checked = True
        Me.chkHiddenFiles.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHiddenFiles.Location = New System.Drawing.Point(8, 72)
        Me.chkHiddenFiles.Name = "chkHiddenFiles"
        Me.chkHiddenFiles.Size = New System.Drawing.Size(200, 16)
        Me.chkHiddenFiles.TabIndex = 20
        Me.chkHiddenFiles.Text = "Hidden-Files"
        '
        'chkSystemFiles
        '
        Me.chkSystemFiles.Checked = True
        Me.chkSystemFiles.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSystemFiles.Location = New System.Drawing.Point(8, 48)
        Me.chkSystemFiles.Name = "chkSystemFiles"
        Me.chkSystemFiles.Size = New System.Drawing.Size(200, 16)
        Me.chkSystemFiles.TabIndex = 19
        Me.chkSystemFiles.Text = "System-Files"
        '
        'chkOnlyArchivFiles
        '
        Me.chkOnlyArchivFiles.Location = New System.Drawing.Point(8, 24)
        Me.chkOnlyArchivFiles.Name = "chkOnlyArchivFiles"
        Me.chkOnlyArchivFiles.Size = New System.Drawing.Size(200, 16)
        Me.chkOnlyArchivFiles.TabIndex = 18
        Me.chkOnlyArchivFiles.Text = "Nur Archiv-Files"
        '
        'cmbEncryption
        '
        Me.cmbEncryption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEncryption.Enabled = False
        Me.cmbEncryption.Location = New System.Drawing.Point(168, 299)
        Me.cmbEncryption.Name = "cmbEncryption"
        Me.cmbEncryption.Size = New System.Drawing.Size(238, 21)
        Me.cmbEncryption.TabIndex = 12
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 301)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Verschlüsselung:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(146, 301)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 18
        Me.PictureBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox2, "Um die Verschlüsselung zu aktivieren, muss ein Passwort festgelegt werden!")
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Hinweis"
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(168, 353)
        Me.txtComment.Multiline = True
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(238, 74)
        Me.txtComment.TabIndex = 14
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 353)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(144, 21)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Kommentar:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmZip
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ClientSize = New System.Drawing.Size(640, 535)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmbEncryption)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.chkFolderLocation)
        Me.Controls.Add(Me.chkSubFolder)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.lstFiles)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.btnZIP)
        Me.Controls.Add(Me.cmbCompression)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtStatus)
        Me.Controls.Add(Me.btnOpen)
        Me.Controls.Add(Me.txtSource)
        Me.Controls.Add(Me.optZipFolder)
        Me.Controls.Add(Me.optZipFile)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtZIPArchiv)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmZip"
        Me.Text = "Neues Zip-Archiv erstellen"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
