<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.pnlHeader = New System.Windows.Forms.Panel()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblSubtitle = New System.Windows.Forms.Label()
        Me.tabControl = New System.Windows.Forms.TabControl()
        Me.tabZip = New System.Windows.Forms.TabPage()
        Me.pnlZip = New System.Windows.Forms.Panel()
        Me.lblZipSourceTitle = New System.Windows.Forms.Label()
        Me.lblZipSource = New System.Windows.Forms.Label()
        Me.txtZipSource = New System.Windows.Forms.TextBox()
        Me.btnBrowseZipSource = New System.Windows.Forms.Button()
        Me.lblZipOutput = New System.Windows.Forms.Label()
        Me.txtZipOutput = New System.Windows.Forms.TextBox()
        Me.btnBrowseZipOutput = New System.Windows.Forms.Button()
        Me.lblZipPasswordTitle = New System.Windows.Forms.Label()
        Me.lblZipPassword = New System.Windows.Forms.Label()
        Me.txtZipPassword = New System.Windows.Forms.TextBox()
        Me.lblZipConfirm = New System.Windows.Forms.Label()
        Me.txtZipConfirmPassword = New System.Windows.Forms.TextBox()
        Me.pbZip = New System.Windows.Forms.ProgressBar()
        Me.lblZipStatus = New System.Windows.Forms.Label()
        Me.btnZip = New System.Windows.Forms.Button()
        Me.tabUnzip = New System.Windows.Forms.TabPage()
        Me.pnlUnzip = New System.Windows.Forms.Panel()
        Me.lblUnzipTitle = New System.Windows.Forms.Label()
        Me.lblVZipFile = New System.Windows.Forms.Label()
        Me.txtVZipFile = New System.Windows.Forms.TextBox()
        Me.btnBrowseVZip = New System.Windows.Forms.Button()
        Me.lblVZipValid = New System.Windows.Forms.Label()
        Me.lblUnzipOutput = New System.Windows.Forms.Label()
        Me.txtUnzipOutput = New System.Windows.Forms.TextBox()
        Me.btnBrowseUnzipOutput = New System.Windows.Forms.Button()
        Me.lblUnzipPassword = New System.Windows.Forms.Label()
        Me.txtUnzipPassword = New System.Windows.Forms.TextBox()
        Me.pbUnzip = New System.Windows.Forms.ProgressBar()
        Me.lblUnzipStatus = New System.Windows.Forms.Label()
        Me.btnUnzip = New System.Windows.Forms.Button()
        Me.btnSetDefault = New System.Windows.Forms.Button()
        Me.lblAssocStatus = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.pnlHeader.SuspendLayout()
        Me.tabControl.SuspendLayout()
        Me.tabZip.SuspendLayout()
        Me.pnlZip.SuspendLayout()
        Me.tabUnzip.SuspendLayout()
        Me.pnlUnzip.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlHeader
        '
        Me.pnlHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.pnlHeader.Controls.Add(Me.lblTitle)
        Me.pnlHeader.Controls.Add(Me.lblSubtitle)
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(580, 70)
        Me.pnlHeader.TabIndex = 0
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Segoe UI", 13.0!)
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(16, 12)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(540, 26)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "CynoRel VZip"
        '
        'lblSubtitle
        '
        Me.lblSubtitle.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblSubtitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.lblSubtitle.Location = New System.Drawing.Point(18, 40)
        Me.lblSubtitle.Name = "lblSubtitle"
        Me.lblSubtitle.Size = New System.Drawing.Size(540, 18)
        Me.lblSubtitle.TabIndex = 1
        Me.lblSubtitle.Text = "Compress + Encrypt — Password Optional. Only Opens in VZip Software"
        '
        'tabControl
        '
        Me.tabControl.Controls.Add(Me.tabZip)
        Me.tabControl.Controls.Add(Me.tabUnzip)
        Me.tabControl.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.tabControl.Location = New System.Drawing.Point(12, 82)
        Me.tabControl.Name = "tabControl"
        Me.tabControl.SelectedIndex = 0
        Me.tabControl.Size = New System.Drawing.Size(552, 548)
        Me.tabControl.TabIndex = 1
        '
        'tabZip
        '
        Me.tabZip.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.tabZip.Controls.Add(Me.pnlZip)
        Me.tabZip.Location = New System.Drawing.Point(4, 32)
        Me.tabZip.Name = "tabZip"
        Me.tabZip.Size = New System.Drawing.Size(544, 512)
        Me.tabZip.TabIndex = 0
        Me.tabZip.Text = "  📦  Create VZip  "
        '
        'pnlZip
        '
        Me.pnlZip.BackColor = System.Drawing.Color.White
        Me.pnlZip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlZip.Controls.Add(Me.lblZipSourceTitle)
        Me.pnlZip.Controls.Add(Me.lblZipSource)
        Me.pnlZip.Controls.Add(Me.txtZipSource)
        Me.pnlZip.Controls.Add(Me.btnBrowseZipSource)
        Me.pnlZip.Controls.Add(Me.lblZipOutput)
        Me.pnlZip.Controls.Add(Me.txtZipOutput)
        Me.pnlZip.Controls.Add(Me.btnBrowseZipOutput)
        Me.pnlZip.Controls.Add(Me.lblZipPasswordTitle)
        Me.pnlZip.Controls.Add(Me.lblZipPassword)
        Me.pnlZip.Controls.Add(Me.txtZipPassword)
        Me.pnlZip.Controls.Add(Me.lblZipConfirm)
        Me.pnlZip.Controls.Add(Me.txtZipConfirmPassword)
        Me.pnlZip.Controls.Add(Me.pbZip)
        Me.pnlZip.Controls.Add(Me.lblZipStatus)
        Me.pnlZip.Controls.Add(Me.btnZip)
        Me.pnlZip.Location = New System.Drawing.Point(6, 6)
        Me.pnlZip.Name = "pnlZip"
        Me.pnlZip.Size = New System.Drawing.Size(532, 500)
        Me.pnlZip.TabIndex = 0
        '
        'lblZipSourceTitle
        '
        Me.lblZipSourceTitle.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lblZipSourceTitle.ForeColor = System.Drawing.Color.Gray
        Me.lblZipSourceTitle.Location = New System.Drawing.Point(12, 0)
        Me.lblZipSourceTitle.Name = "lblZipSourceTitle"
        Me.lblZipSourceTitle.Size = New System.Drawing.Size(200, 16)
        Me.lblZipSourceTitle.TabIndex = 0
        Me.lblZipSourceTitle.Text = "SOURCE"
        '
        'lblZipSource
        '
        Me.lblZipSource.ForeColor = System.Drawing.Color.Gray
        Me.lblZipSource.Location = New System.Drawing.Point(12, 26)
        Me.lblZipSource.Name = "lblZipSource"
        Me.lblZipSource.Size = New System.Drawing.Size(110, 25)
        Me.lblZipSource.TabIndex = 1
        Me.lblZipSource.Text = "File ya Folder:"
        '
        'txtZipSource
        '
        Me.txtZipSource.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.txtZipSource.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtZipSource.Location = New System.Drawing.Point(12, 59)
        Me.txtZipSource.Name = "txtZipSource"
        Me.txtZipSource.ReadOnly = True
        Me.txtZipSource.Size = New System.Drawing.Size(410, 30)
        Me.txtZipSource.TabIndex = 2
        '
        'btnBrowseZipSource
        '
        Me.btnBrowseZipSource.BackColor = System.Drawing.Color.White
        Me.btnBrowseZipSource.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBrowseZipSource.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnBrowseZipSource.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrowseZipSource.Location = New System.Drawing.Point(428, 59)
        Me.btnBrowseZipSource.Name = "btnBrowseZipSource"
        Me.btnBrowseZipSource.Size = New System.Drawing.Size(88, 30)
        Me.btnBrowseZipSource.TabIndex = 3
        Me.btnBrowseZipSource.Text = "Browse"
        Me.btnBrowseZipSource.UseVisualStyleBackColor = False
        '
        'lblZipOutput
        '
        Me.lblZipOutput.ForeColor = System.Drawing.Color.Gray
        Me.lblZipOutput.Location = New System.Drawing.Point(12, 92)
        Me.lblZipOutput.Name = "lblZipOutput"
        Me.lblZipOutput.Size = New System.Drawing.Size(110, 30)
        Me.lblZipOutput.TabIndex = 4
        Me.lblZipOutput.Text = "Output VZip File:"
        '
        'txtZipOutput
        '
        Me.txtZipOutput.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.txtZipOutput.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtZipOutput.Location = New System.Drawing.Point(12, 125)
        Me.txtZipOutput.Name = "txtZipOutput"
        Me.txtZipOutput.Size = New System.Drawing.Size(410, 30)
        Me.txtZipOutput.TabIndex = 5
        '
        'btnBrowseZipOutput
        '
        Me.btnBrowseZipOutput.BackColor = System.Drawing.Color.White
        Me.btnBrowseZipOutput.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBrowseZipOutput.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnBrowseZipOutput.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrowseZipOutput.Location = New System.Drawing.Point(430, 123)
        Me.btnBrowseZipOutput.Name = "btnBrowseZipOutput"
        Me.btnBrowseZipOutput.Size = New System.Drawing.Size(88, 31)
        Me.btnBrowseZipOutput.TabIndex = 6
        Me.btnBrowseZipOutput.Text = "Browse"
        Me.btnBrowseZipOutput.UseVisualStyleBackColor = False
        '
        'lblZipPasswordTitle
        '
        Me.lblZipPasswordTitle.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lblZipPasswordTitle.ForeColor = System.Drawing.Color.Gray
        Me.lblZipPasswordTitle.Location = New System.Drawing.Point(12, 158)
        Me.lblZipPasswordTitle.Name = "lblZipPasswordTitle"
        Me.lblZipPasswordTitle.Size = New System.Drawing.Size(200, 16)
        Me.lblZipPasswordTitle.TabIndex = 7
        Me.lblZipPasswordTitle.Text = "PASSWORD"
        '
        'lblZipPassword
        '
        Me.lblZipPassword.ForeColor = System.Drawing.Color.Gray
        Me.lblZipPassword.Location = New System.Drawing.Point(12, 174)
        Me.lblZipPassword.Name = "lblZipPassword"
        Me.lblZipPassword.Size = New System.Drawing.Size(220, 24)
        Me.lblZipPassword.TabIndex = 8
        Me.lblZipPassword.Text = "Set Password (optional):"
        '
        'txtZipPassword
        '
        Me.txtZipPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtZipPassword.Location = New System.Drawing.Point(12, 200)
        Me.txtZipPassword.Name = "txtZipPassword"
        Me.txtZipPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtZipPassword.Size = New System.Drawing.Size(506, 30)
        Me.txtZipPassword.TabIndex = 9
        '
        'lblZipConfirm
        '
        Me.lblZipConfirm.ForeColor = System.Drawing.Color.Gray
        Me.lblZipConfirm.Location = New System.Drawing.Point(12, 233)
        Me.lblZipConfirm.Name = "lblZipConfirm"
        Me.lblZipConfirm.Size = New System.Drawing.Size(220, 25)
        Me.lblZipConfirm.TabIndex = 10
        Me.lblZipConfirm.Text = "Confirm Password:"
        '
        'txtZipConfirmPassword
        '
        Me.txtZipConfirmPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtZipConfirmPassword.Location = New System.Drawing.Point(12, 261)
        Me.txtZipConfirmPassword.Name = "txtZipConfirmPassword"
        Me.txtZipConfirmPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtZipConfirmPassword.Size = New System.Drawing.Size(506, 30)
        Me.txtZipConfirmPassword.TabIndex = 11
        '
        'pbZip
        '
        Me.pbZip.Location = New System.Drawing.Point(12, 370)
        Me.pbZip.MarqueeAnimationSpeed = 0
        Me.pbZip.Name = "pbZip"
        Me.pbZip.Size = New System.Drawing.Size(506, 20)
        Me.pbZip.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.pbZip.TabIndex = 12
        '
        'lblZipStatus
        '
        Me.lblZipStatus.ForeColor = System.Drawing.Color.Gray
        Me.lblZipStatus.Location = New System.Drawing.Point(12, 398)
        Me.lblZipStatus.Name = "lblZipStatus"
        Me.lblZipStatus.Size = New System.Drawing.Size(506, 37)
        Me.lblZipStatus.TabIndex = 13
        Me.lblZipStatus.Text = "Ready"
        '
        'btnZip
        '
        Me.btnZip.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.btnZip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnZip.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(27, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.btnZip.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnZip.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnZip.ForeColor = System.Drawing.Color.FromArgb(CType(CType(27, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.btnZip.Location = New System.Drawing.Point(12, 310)
        Me.btnZip.Name = "btnZip"
        Me.btnZip.Size = New System.Drawing.Size(506, 46)
        Me.btnZip.TabIndex = 14
        Me.btnZip.Text = "📦  Create VZip File"
        Me.btnZip.UseVisualStyleBackColor = False
        '
        'tabUnzip
        '
        Me.tabUnzip.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.tabUnzip.Controls.Add(Me.pnlUnzip)
        Me.tabUnzip.Location = New System.Drawing.Point(4, 32)
        Me.tabUnzip.Name = "tabUnzip"
        Me.tabUnzip.Size = New System.Drawing.Size(544, 512)
        Me.tabUnzip.TabIndex = 1
        Me.tabUnzip.Text = "  🔓  Extract VZip  "
        '
        'pnlUnzip
        '
        Me.pnlUnzip.BackColor = System.Drawing.Color.White
        Me.pnlUnzip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlUnzip.Controls.Add(Me.lblUnzipTitle)
        Me.pnlUnzip.Controls.Add(Me.lblVZipFile)
        Me.pnlUnzip.Controls.Add(Me.txtVZipFile)
        Me.pnlUnzip.Controls.Add(Me.btnBrowseVZip)
        Me.pnlUnzip.Controls.Add(Me.lblVZipValid)
        Me.pnlUnzip.Controls.Add(Me.lblUnzipOutput)
        Me.pnlUnzip.Controls.Add(Me.txtUnzipOutput)
        Me.pnlUnzip.Controls.Add(Me.btnBrowseUnzipOutput)
        Me.pnlUnzip.Controls.Add(Me.lblUnzipPassword)
        Me.pnlUnzip.Controls.Add(Me.txtUnzipPassword)
        Me.pnlUnzip.Controls.Add(Me.pbUnzip)
        Me.pnlUnzip.Controls.Add(Me.lblUnzipStatus)
        Me.pnlUnzip.Controls.Add(Me.btnUnzip)
        Me.pnlUnzip.Location = New System.Drawing.Point(6, 6)
        Me.pnlUnzip.Name = "pnlUnzip"
        Me.pnlUnzip.Size = New System.Drawing.Size(532, 500)
        Me.pnlUnzip.TabIndex = 0
        '
        'lblUnzipTitle
        '
        Me.lblUnzipTitle.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lblUnzipTitle.ForeColor = System.Drawing.Color.Gray
        Me.lblUnzipTitle.Location = New System.Drawing.Point(12, 10)
        Me.lblUnzipTitle.Name = "lblUnzipTitle"
        Me.lblUnzipTitle.Size = New System.Drawing.Size(219, 17)
        Me.lblUnzipTitle.TabIndex = 0
        Me.lblUnzipTitle.Text = "VZIP FILE"
        '
        'lblVZipFile
        '
        Me.lblVZipFile.ForeColor = System.Drawing.Color.Gray
        Me.lblVZipFile.Location = New System.Drawing.Point(12, 27)
        Me.lblVZipFile.Name = "lblVZipFile"
        Me.lblVZipFile.Size = New System.Drawing.Size(161, 24)
        Me.lblVZipFile.TabIndex = 1
        Me.lblVZipFile.Text = "VZip File Select karo:"
        '
        'txtVZipFile
        '
        Me.txtVZipFile.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.txtVZipFile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVZipFile.Location = New System.Drawing.Point(12, 53)
        Me.txtVZipFile.Name = "txtVZipFile"
        Me.txtVZipFile.ReadOnly = True
        Me.txtVZipFile.Size = New System.Drawing.Size(410, 30)
        Me.txtVZipFile.TabIndex = 2
        '
        'btnBrowseVZip
        '
        Me.btnBrowseVZip.BackColor = System.Drawing.Color.White
        Me.btnBrowseVZip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBrowseVZip.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnBrowseVZip.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrowseVZip.Location = New System.Drawing.Point(430, 52)
        Me.btnBrowseVZip.Name = "btnBrowseVZip"
        Me.btnBrowseVZip.Size = New System.Drawing.Size(88, 30)
        Me.btnBrowseVZip.TabIndex = 3
        Me.btnBrowseVZip.Text = "Browse"
        Me.btnBrowseVZip.UseVisualStyleBackColor = False
        '
        'lblVZipValid
        '
        Me.lblVZipValid.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblVZipValid.Location = New System.Drawing.Point(12, 84)
        Me.lblVZipValid.Name = "lblVZipValid"
        Me.lblVZipValid.Size = New System.Drawing.Size(506, 18)
        Me.lblVZipValid.TabIndex = 4
        '
        'lblUnzipOutput
        '
        Me.lblUnzipOutput.ForeColor = System.Drawing.Color.Gray
        Me.lblUnzipOutput.Location = New System.Drawing.Point(12, 107)
        Me.lblUnzipOutput.Name = "lblUnzipOutput"
        Me.lblUnzipOutput.Size = New System.Drawing.Size(140, 18)
        Me.lblUnzipOutput.TabIndex = 5
        Me.lblUnzipOutput.Text = "Extract Path"
        '
        'txtUnzipOutput
        '
        Me.txtUnzipOutput.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.txtUnzipOutput.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUnzipOutput.Location = New System.Drawing.Point(12, 135)
        Me.txtUnzipOutput.Name = "txtUnzipOutput"
        Me.txtUnzipOutput.Size = New System.Drawing.Size(410, 30)
        Me.txtUnzipOutput.TabIndex = 6
        '
        'btnBrowseUnzipOutput
        '
        Me.btnBrowseUnzipOutput.BackColor = System.Drawing.Color.White
        Me.btnBrowseUnzipOutput.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBrowseUnzipOutput.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnBrowseUnzipOutput.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrowseUnzipOutput.Location = New System.Drawing.Point(430, 134)
        Me.btnBrowseUnzipOutput.Name = "btnBrowseUnzipOutput"
        Me.btnBrowseUnzipOutput.Size = New System.Drawing.Size(88, 30)
        Me.btnBrowseUnzipOutput.TabIndex = 7
        Me.btnBrowseUnzipOutput.Text = "Browse"
        Me.btnBrowseUnzipOutput.UseVisualStyleBackColor = False
        '
        'lblUnzipPassword
        '
        Me.lblUnzipPassword.ForeColor = System.Drawing.Color.Gray
        Me.lblUnzipPassword.Location = New System.Drawing.Point(12, 169)
        Me.lblUnzipPassword.Name = "lblUnzipPassword"
        Me.lblUnzipPassword.Size = New System.Drawing.Size(220, 23)
        Me.lblUnzipPassword.TabIndex = 8
        Me.lblUnzipPassword.Text = "Password (agar chahiye to):"
        '
        'txtUnzipPassword
        '
        Me.txtUnzipPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUnzipPassword.Location = New System.Drawing.Point(12, 194)
        Me.txtUnzipPassword.Name = "txtUnzipPassword"
        Me.txtUnzipPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtUnzipPassword.Size = New System.Drawing.Size(506, 30)
        Me.txtUnzipPassword.TabIndex = 9
        '
        'pbUnzip
        '
        Me.pbUnzip.Location = New System.Drawing.Point(12, 370)
        Me.pbUnzip.MarqueeAnimationSpeed = 0
        Me.pbUnzip.Name = "pbUnzip"
        Me.pbUnzip.Size = New System.Drawing.Size(506, 20)
        Me.pbUnzip.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.pbUnzip.TabIndex = 10
        '
        'lblUnzipStatus
        '
        Me.lblUnzipStatus.ForeColor = System.Drawing.Color.Gray
        Me.lblUnzipStatus.Location = New System.Drawing.Point(12, 398)
        Me.lblUnzipStatus.Name = "lblUnzipStatus"
        Me.lblUnzipStatus.Size = New System.Drawing.Size(506, 25)
        Me.lblUnzipStatus.TabIndex = 11
        Me.lblUnzipStatus.Text = "Ready"
        '
        'btnUnzip
        '
        Me.btnUnzip.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.btnUnzip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUnzip.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(34, Byte), Integer))
        Me.btnUnzip.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUnzip.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnUnzip.ForeColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(34, Byte), Integer))
        Me.btnUnzip.Location = New System.Drawing.Point(12, 310)
        Me.btnUnzip.Name = "btnUnzip"
        Me.btnUnzip.Size = New System.Drawing.Size(506, 46)
        Me.btnUnzip.TabIndex = 12
        Me.btnUnzip.Text = "🔓  Extract VZip File"
        Me.btnUnzip.UseVisualStyleBackColor = False
        '
        'btnSetDefault
        '
        Me.btnSetDefault.BackColor = System.Drawing.Color.White
        Me.btnSetDefault.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSetDefault.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(27, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.btnSetDefault.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSetDefault.ForeColor = System.Drawing.Color.FromArgb(CType(CType(27, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.btnSetDefault.Location = New System.Drawing.Point(12, 648)
        Me.btnSetDefault.Name = "btnSetDefault"
        Me.btnSetDefault.Size = New System.Drawing.Size(360, 32)
        Me.btnSetDefault.TabIndex = 15
        Me.btnSetDefault.Text = "🔗  Set VZip as Default for .zip / .vzip"
        Me.btnSetDefault.UseVisualStyleBackColor = False
        '
        'lblAssocStatus
        '
        Me.lblAssocStatus.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lblAssocStatus.ForeColor = System.Drawing.Color.Gray
        Me.lblAssocStatus.Location = New System.Drawing.Point(14, 684)
        Me.lblAssocStatus.Name = "lblAssocStatus"
        Me.lblAssocStatus.Size = New System.Drawing.Size(560, 20)
        Me.lblAssocStatus.TabIndex = 16
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.White
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.ForeColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.btnClose.Location = New System.Drawing.Point(448, 712)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(110, 34)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'FrmMain
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(584, 758)
        Me.Controls.Add(Me.pnlHeader)
        Me.Controls.Add(Me.tabControl)
        Me.Controls.Add(Me.btnSetDefault)
        Me.Controls.Add(Me.lblAssocStatus)
        Me.Controls.Add(Me.btnClose)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CynoRel VZip — Compress + Encrypt"
        Me.pnlHeader.ResumeLayout(False)
        Me.tabControl.ResumeLayout(False)
        Me.tabZip.ResumeLayout(False)
        Me.pnlZip.ResumeLayout(False)
        Me.pnlZip.PerformLayout()
        Me.tabUnzip.ResumeLayout(False)
        Me.pnlUnzip.ResumeLayout(False)
        Me.pnlUnzip.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlHeader As Panel
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblSubtitle As Label
    Friend WithEvents tabControl As TabControl
    Friend WithEvents tabZip As TabPage
    Friend WithEvents pnlZip As Panel
    Friend WithEvents lblZipSourceTitle As Label
    Friend WithEvents lblZipSource As Label
    Friend WithEvents txtZipSource As TextBox
    Friend WithEvents btnBrowseZipSource As Button
    Friend WithEvents lblZipOutput As Label
    Friend WithEvents txtZipOutput As TextBox
    Friend WithEvents btnBrowseZipOutput As Button
    Friend WithEvents lblZipPasswordTitle As Label
    Friend WithEvents lblZipPassword As Label
    Friend WithEvents txtZipPassword As TextBox
    Friend WithEvents lblZipConfirm As Label
    Friend WithEvents txtZipConfirmPassword As TextBox
    Friend WithEvents pbZip As ProgressBar
    Friend WithEvents lblZipStatus As Label
    Friend WithEvents btnZip As Button
    Friend WithEvents tabUnzip As TabPage
    Friend WithEvents pnlUnzip As Panel
    Friend WithEvents lblUnzipTitle As Label
    Friend WithEvents lblVZipFile As Label
    Friend WithEvents txtVZipFile As TextBox
    Friend WithEvents btnBrowseVZip As Button
    Friend WithEvents lblVZipValid As Label
    Friend WithEvents lblUnzipOutput As Label
    Friend WithEvents txtUnzipOutput As TextBox
    Friend WithEvents btnBrowseUnzipOutput As Button
    Friend WithEvents lblUnzipPassword As Label
    Friend WithEvents txtUnzipPassword As TextBox
    Friend WithEvents pbUnzip As ProgressBar
    Friend WithEvents lblUnzipStatus As Label
    Friend WithEvents btnUnzip As Button
    Friend WithEvents btnSetDefault As Button
    Friend WithEvents lblAssocStatus As Label
    Friend WithEvents btnClose As Button
End Class
