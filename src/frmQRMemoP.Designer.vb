<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQRMemoP
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQRMemoP))
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.lblPrinterIp = New System.Windows.Forms.Label()
        Me.edtQrData = New System.Windows.Forms.TextBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.txtStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCut = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblPrinterPort = New System.Windows.Forms.Label()
        Me.grpNetwork = New System.Windows.Forms.GroupBox()
        Me.edtPrinterPort = New System.Windows.Forms.TextBox()
        Me.edtPrinterIp = New System.Windows.Forms.MaskedTextBox()
        Me.cmbQrErc = New System.Windows.Forms.ComboBox()
        Me.lblQrErc = New System.Windows.Forms.Label()
        Me.lblQrPixel = New System.Windows.Forms.Label()
        Me.lblPrint = New System.Windows.Forms.Label()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.grpComPort = New System.Windows.Forms.GroupBox()
        Me.lblComPort = New System.Windows.Forms.Label()
        Me.cmbComPort = New System.Windows.Forms.ComboBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btnEdtClr = New System.Windows.Forms.Button()
        Me.dlgFileSave = New System.Windows.Forms.SaveFileDialog()
        Me.dlgFileOpen = New System.Windows.Forms.OpenFileDialog()
        Me.btnDateAdd = New System.Windows.Forms.Button()
        Me.txtCharCount = New System.Windows.Forms.Label()
        Me.lblCharCount = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.lblLogo = New System.Windows.Forms.Label()
        Me.lblPrintQty = New System.Windows.Forms.Label()
        Me.nudPrintQty = New System.Windows.Forms.NumericUpDown()
        Me.nudQrPixel = New System.Windows.Forms.NumericUpDown()
        Me.chkPrintHRI = New System.Windows.Forms.CheckBox()
        Me.grpPrint = New System.Windows.Forms.GroupBox()
        Me.lblHash = New System.Windows.Forms.Label()
        Me.txtHash = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.grpNetwork.SuspendLayout()
        Me.grpComPort.SuspendLayout()
        CType(Me.nudPrintQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudQrPixel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPrint.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnPrint
        '
        Me.btnPrint.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(21, 160)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(97, 25)
        Me.btnPrint.TabIndex = 5
        Me.btnPrint.Text = "印刷"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'lblPrinterIp
        '
        Me.lblPrinterIp.AutoSize = True
        Me.lblPrinterIp.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPrinterIp.Location = New System.Drawing.Point(5, 23)
        Me.lblPrinterIp.Name = "lblPrinterIp"
        Me.lblPrinterIp.Size = New System.Drawing.Size(113, 13)
        Me.lblPrinterIp.TabIndex = 0
        Me.lblPrinterIp.Text = "ネットワークIP"
        '
        'edtQrData
        '
        Me.edtQrData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.edtQrData.Location = New System.Drawing.Point(11, 34)
        Me.edtQrData.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.edtQrData.MaxLength = 10000
        Me.edtQrData.Multiline = True
        Me.edtQrData.Name = "edtQrData"
        Me.edtQrData.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.edtQrData.Size = New System.Drawing.Size(617, 439)
        Me.edtQrData.TabIndex = 1
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 514)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 11, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(792, 22)
        Me.StatusStrip1.TabIndex = 6
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'txtStatus
        '
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.Size = New System.Drawing.Size(38, 17)
        Me.txtStatus.Text = "Status"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuEdit, Me.mnuAbout})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(5, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(792, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileOpen, Me.mnuFileSave, Me.ToolStripSeparator2, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(66, 20)
        Me.mnuFile.Text = "ファイル(&F)"
        '
        'mnuFileOpen
        '
        Me.mnuFileOpen.Name = "mnuFileOpen"
        Me.mnuFileOpen.Size = New System.Drawing.Size(157, 22)
        Me.mnuFileOpen.Text = "ファイルを開く (&O)..."
        '
        'mnuFileSave
        '
        Me.mnuFileSave.Name = "mnuFileSave"
        Me.mnuFileSave.Size = New System.Drawing.Size(157, 22)
        Me.mnuFileSave.Text = "ファイルに保存 (&S)"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(154, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(157, 22)
        Me.mnuExit.Text = "終了(&X)"
        '
        'mnuEdit
        '
        Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCut, Me.mnuCopy, Me.mnuPaste, Me.ToolStripSeparator1, Me.mnuDel})
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(56, 20)
        Me.mnuEdit.Text = "編集(&E)"
        '
        'mnuCut
        '
        Me.mnuCut.Name = "mnuCut"
        Me.mnuCut.Size = New System.Drawing.Size(128, 22)
        Me.mnuCut.Text = "切り取り(&X)"
        '
        'mnuCopy
        '
        Me.mnuCopy.Name = "mnuCopy"
        Me.mnuCopy.Size = New System.Drawing.Size(128, 22)
        Me.mnuCopy.Text = "コピー(&C)"
        '
        'mnuPaste
        '
        Me.mnuPaste.Name = "mnuPaste"
        Me.mnuPaste.Size = New System.Drawing.Size(128, 22)
        Me.mnuPaste.Text = "貼り付け(&V)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(125, 6)
        '
        'mnuDel
        '
        Me.mnuDel.Name = "mnuDel"
        Me.mnuDel.Size = New System.Drawing.Size(128, 22)
        Me.mnuDel.Text = "削除(&D)"
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(63, 20)
        Me.mnuAbout.Text = "About(&A)"
        '
        'lblPrinterPort
        '
        Me.lblPrinterPort.AutoSize = True
        Me.lblPrinterPort.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPrinterPort.Location = New System.Drawing.Point(5, 72)
        Me.lblPrinterPort.Name = "lblPrinterPort"
        Me.lblPrinterPort.Size = New System.Drawing.Size(129, 13)
        Me.lblPrinterPort.TabIndex = 2
        Me.lblPrinterPort.Text = "ネットワークPORT"
        '
        'grpNetwork
        '
        Me.grpNetwork.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpNetwork.Controls.Add(Me.lblPrinterIp)
        Me.grpNetwork.Controls.Add(Me.edtPrinterPort)
        Me.grpNetwork.Controls.Add(Me.edtPrinterIp)
        Me.grpNetwork.Controls.Add(Me.lblPrinterPort)
        Me.grpNetwork.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpNetwork.Location = New System.Drawing.Point(643, 146)
        Me.grpNetwork.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.grpNetwork.Name = "grpNetwork"
        Me.grpNetwork.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.grpNetwork.Size = New System.Drawing.Size(138, 119)
        Me.grpNetwork.TabIndex = 4
        Me.grpNetwork.TabStop = False
        Me.grpNetwork.Text = "ラベルプリンタ"
        '
        'edtPrinterPort
        '
        Me.edtPrinterPort.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "IniPrinterPort", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.edtPrinterPort.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.edtPrinterPort.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.edtPrinterPort.Location = New System.Drawing.Point(16, 88)
        Me.edtPrinterPort.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.edtPrinterPort.MaxLength = 5
        Me.edtPrinterPort.Name = "edtPrinterPort"
        Me.edtPrinterPort.Size = New System.Drawing.Size(112, 20)
        Me.edtPrinterPort.TabIndex = 3
        Me.edtPrinterPort.Text = My.MySettings.Default.IniPrinterPort
        Me.edtPrinterPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'edtPrinterIp
        '
        Me.edtPrinterIp.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "IniPrinterIp", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.edtPrinterIp.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.edtPrinterIp.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.edtPrinterIp.Location = New System.Drawing.Point(16, 39)
        Me.edtPrinterIp.Mask = "000.000.000.000"
        Me.edtPrinterIp.Name = "edtPrinterIp"
        Me.edtPrinterIp.Size = New System.Drawing.Size(112, 20)
        Me.edtPrinterIp.TabIndex = 1
        Me.edtPrinterIp.Text = My.MySettings.Default.IniPrinterIp
        Me.edtPrinterIp.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'cmbQrErc
        '
        Me.cmbQrErc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbQrErc.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbQrErc.FormattingEnabled = True
        Me.cmbQrErc.Items.AddRange(New Object() {"L", "M", "Q", "H"})
        Me.cmbQrErc.Location = New System.Drawing.Point(83, 88)
        Me.cmbQrErc.Name = "cmbQrErc"
        Me.cmbQrErc.Size = New System.Drawing.Size(45, 21)
        Me.cmbQrErc.TabIndex = 10
        '
        'lblQrErc
        '
        Me.lblQrErc.AutoSize = True
        Me.lblQrErc.Location = New System.Drawing.Point(8, 91)
        Me.lblQrErc.Name = "lblQrErc"
        Me.lblQrErc.Size = New System.Drawing.Size(55, 13)
        Me.lblQrErc.TabIndex = 9
        Me.lblQrErc.Text = "QR ERC"
        '
        'lblQrPixel
        '
        Me.lblQrPixel.AutoSize = True
        Me.lblQrPixel.Location = New System.Drawing.Point(8, 54)
        Me.lblQrPixel.Name = "lblQrPixel"
        Me.lblQrPixel.Size = New System.Drawing.Size(71, 13)
        Me.lblQrPixel.TabIndex = 7
        Me.lblQrPixel.Text = "QR Pixel"
        '
        'lblPrint
        '
        Me.lblPrint.BackColor = System.Drawing.Color.Green
        Me.lblPrint.Location = New System.Drawing.Point(18, 157)
        Me.lblPrint.Name = "lblPrint"
        Me.lblPrint.Size = New System.Drawing.Size(103, 31)
        Me.lblPrint.TabIndex = 8
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 38400
        Me.SerialPort1.DtrEnable = True
        Me.SerialPort1.RtsEnable = True
        '
        'grpComPort
        '
        Me.grpComPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpComPort.Controls.Add(Me.lblComPort)
        Me.grpComPort.Controls.Add(Me.cmbComPort)
        Me.grpComPort.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpComPort.Location = New System.Drawing.Point(643, 71)
        Me.grpComPort.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.grpComPort.Name = "grpComPort"
        Me.grpComPort.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.grpComPort.Size = New System.Drawing.Size(138, 69)
        Me.grpComPort.TabIndex = 3
        Me.grpComPort.TabStop = False
        Me.grpComPort.Text = "2Dスキャナ"
        '
        'lblComPort
        '
        Me.lblComPort.AutoSize = True
        Me.lblComPort.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblComPort.Location = New System.Drawing.Point(8, 20)
        Me.lblComPort.Name = "lblComPort"
        Me.lblComPort.Size = New System.Drawing.Size(99, 13)
        Me.lblComPort.TabIndex = 0
        Me.lblComPort.Text = "シリアルPORT"
        '
        'cmbComPort
        '
        Me.cmbComPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbComPort.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbComPort.FormattingEnabled = True
        Me.cmbComPort.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbComPort.Location = New System.Drawing.Point(16, 36)
        Me.cmbComPort.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cmbComPort.Name = "cmbComPort"
        Me.cmbComPort.Size = New System.Drawing.Size(112, 21)
        Me.cmbComPort.TabIndex = 1
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 50
        '
        'btnEdtClr
        '
        Me.btnEdtClr.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEdtClr.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEdtClr.Location = New System.Drawing.Point(531, 479)
        Me.btnEdtClr.Name = "btnEdtClr"
        Me.btnEdtClr.Size = New System.Drawing.Size(97, 25)
        Me.btnEdtClr.TabIndex = 2
        Me.btnEdtClr.Text = "クリア"
        Me.btnEdtClr.UseVisualStyleBackColor = True
        '
        'dlgFileSave
        '
        Me.dlgFileSave.DefaultExt = "*.txt"
        Me.dlgFileSave.FileName = "QRMemoP.txt"
        Me.dlgFileSave.Filter = "テキストファイル|*.txt|すべてのファイル|*.*"
        Me.dlgFileSave.InitialDirectory = ".\"
        Me.dlgFileSave.Title = "メモ のファイル保存"
        '
        'dlgFileOpen
        '
        Me.dlgFileOpen.FileName = "QRMemoP.txt"
        Me.dlgFileOpen.Filter = "テキストファイル|*.txt|すべてのファイル|*.*"
        Me.dlgFileOpen.InitialDirectory = ".\"
        Me.dlgFileOpen.Title = "メモ のファイル読み込み"
        '
        'btnDateAdd
        '
        Me.btnDateAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDateAdd.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDateAdd.Location = New System.Drawing.Point(428, 479)
        Me.btnDateAdd.Name = "btnDateAdd"
        Me.btnDateAdd.Size = New System.Drawing.Size(97, 25)
        Me.btnDateAdd.TabIndex = 5
        Me.btnDateAdd.Text = "日時"
        Me.btnDateAdd.UseVisualStyleBackColor = True
        '
        'txtCharCount
        '
        Me.txtCharCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCharCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtCharCount.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCharCount.Location = New System.Drawing.Point(115, 481)
        Me.txtCharCount.Name = "txtCharCount"
        Me.txtCharCount.Size = New System.Drawing.Size(60, 21)
        Me.txtCharCount.TabIndex = 4
        Me.txtCharCount.Text = "0"
        Me.txtCharCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCharCount
        '
        Me.lblCharCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCharCount.AutoSize = True
        Me.lblCharCount.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCharCount.Location = New System.Drawing.Point(12, 485)
        Me.lblCharCount.Name = "lblCharCount"
        Me.lblCharCount.Size = New System.Drawing.Size(97, 13)
        Me.lblCharCount.TabIndex = 3
        Me.lblCharCount.Text = "文字バイト数"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnExit.Location = New System.Drawing.Point(664, 479)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(97, 25)
        Me.btnExit.TabIndex = 9
        Me.btnExit.Text = "終了"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'lblLogo
        '
        Me.lblLogo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLogo.Image = CType(resources.GetObject("lblLogo.Image"), System.Drawing.Image)
        Me.lblLogo.Location = New System.Drawing.Point(645, 34)
        Me.lblLogo.Name = "lblLogo"
        Me.lblLogo.Size = New System.Drawing.Size(134, 25)
        Me.lblLogo.TabIndex = 10
        '
        'lblPrintQty
        '
        Me.lblPrintQty.AutoSize = True
        Me.lblPrintQty.Location = New System.Drawing.Point(8, 127)
        Me.lblPrintQty.Name = "lblPrintQty"
        Me.lblPrintQty.Size = New System.Drawing.Size(67, 13)
        Me.lblPrintQty.TabIndex = 11
        Me.lblPrintQty.Text = "印刷枚数"
        '
        'nudPrintQty
        '
        Me.nudPrintQty.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "IniPrintQty", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.nudPrintQty.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudPrintQty.Location = New System.Drawing.Point(83, 125)
        Me.nudPrintQty.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudPrintQty.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudPrintQty.Name = "nudPrintQty"
        Me.nudPrintQty.Size = New System.Drawing.Size(46, 20)
        Me.nudPrintQty.TabIndex = 12
        Me.nudPrintQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudPrintQty.Value = My.MySettings.Default.IniPrintQty
        '
        'nudQrPixel
        '
        Me.nudQrPixel.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "IniQrPixel", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.nudQrPixel.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudQrPixel.Location = New System.Drawing.Point(83, 52)
        Me.nudQrPixel.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.nudQrPixel.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudQrPixel.Name = "nudQrPixel"
        Me.nudQrPixel.Size = New System.Drawing.Size(46, 20)
        Me.nudQrPixel.TabIndex = 6
        Me.nudQrPixel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudQrPixel.Value = My.MySettings.Default.IniQrPixel
        '
        'chkPrintHRI
        '
        Me.chkPrintHRI.AutoSize = True
        Me.chkPrintHRI.Checked = My.MySettings.Default.IniPrintHRI
        Me.chkPrintHRI.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "IniPrintHRI", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkPrintHRI.Location = New System.Drawing.Point(5, 24)
        Me.chkPrintHRI.Name = "chkPrintHRI"
        Me.chkPrintHRI.Size = New System.Drawing.Size(131, 17)
        Me.chkPrintHRI.TabIndex = 4
        Me.chkPrintHRI.Text = "テキストの印刷"
        Me.chkPrintHRI.UseVisualStyleBackColor = True
        '
        'grpPrint
        '
        Me.grpPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpPrint.Controls.Add(Me.nudPrintQty)
        Me.grpPrint.Controls.Add(Me.chkPrintHRI)
        Me.grpPrint.Controls.Add(Me.lblPrintQty)
        Me.grpPrint.Controls.Add(Me.nudQrPixel)
        Me.grpPrint.Controls.Add(Me.cmbQrErc)
        Me.grpPrint.Controls.Add(Me.lblQrPixel)
        Me.grpPrint.Controls.Add(Me.lblQrErc)
        Me.grpPrint.Controls.Add(Me.btnPrint)
        Me.grpPrint.Controls.Add(Me.lblPrint)
        Me.grpPrint.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpPrint.Location = New System.Drawing.Point(643, 271)
        Me.grpPrint.Name = "grpPrint"
        Me.grpPrint.Size = New System.Drawing.Size(138, 202)
        Me.grpPrint.TabIndex = 11
        Me.grpPrint.TabStop = False
        Me.grpPrint.Text = "印刷設定"
        '
        'lblHash
        '
        Me.lblHash.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblHash.AutoSize = True
        Me.lblHash.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHash.Location = New System.Drawing.Point(210, 485)
        Me.lblHash.Name = "lblHash"
        Me.lblHash.Size = New System.Drawing.Size(82, 13)
        Me.lblHash.TabIndex = 12
        Me.lblHash.Text = "ハッシュ値"
        '
        'txtHash
        '
        Me.txtHash.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtHash.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtHash.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHash.Location = New System.Drawing.Point(298, 481)
        Me.txtHash.Name = "txtHash"
        Me.txtHash.Size = New System.Drawing.Size(69, 21)
        Me.txtHash.TabIndex = 13
        Me.txtHash.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmQRMemoP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 536)
        Me.Controls.Add(Me.txtHash)
        Me.Controls.Add(Me.lblHash)
        Me.Controls.Add(Me.grpPrint)
        Me.Controls.Add(Me.btnDateAdd)
        Me.Controls.Add(Me.lblLogo)
        Me.Controls.Add(Me.btnEdtClr)
        Me.Controls.Add(Me.txtCharCount)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.lblCharCount)
        Me.Controls.Add(Me.grpComPort)
        Me.Controls.Add(Me.grpNetwork)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.edtQrData)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(800, 570)
        Me.Name = "frmQRMemoP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QR メモピー by サンプル工房"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.grpNetwork.ResumeLayout(False)
        Me.grpNetwork.PerformLayout()
        Me.grpComPort.ResumeLayout(False)
        Me.grpComPort.PerformLayout()
        CType(Me.nudPrintQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudQrPixel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPrint.ResumeLayout(False)
        Me.grpPrint.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents edtPrinterIp As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblPrinterIp As System.Windows.Forms.Label
    Friend WithEvents edtQrData As System.Windows.Forms.TextBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblPrinterPort As System.Windows.Forms.Label
    Friend WithEvents edtPrinterPort As System.Windows.Forms.TextBox
    Friend WithEvents grpNetwork As System.Windows.Forms.GroupBox
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents grpComPort As System.Windows.Forms.GroupBox
    Friend WithEvents lblComPort As System.Windows.Forms.Label
    Friend WithEvents cmbComPort As System.Windows.Forms.ComboBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents chkPrintHRI As System.Windows.Forms.CheckBox
    Friend WithEvents txtStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnEdtClr As System.Windows.Forms.Button
    Friend WithEvents mnuFileOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dlgFileSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents dlgFileOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblCharCount As System.Windows.Forms.Label
    Friend WithEvents txtCharCount As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnDateAdd As System.Windows.Forms.Button
    Friend WithEvents lblLogo As System.Windows.Forms.Label
    Friend WithEvents lblQrPixel As System.Windows.Forms.Label
    Friend WithEvents nudQrPixel As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblPrint As System.Windows.Forms.Label
    Friend WithEvents lblQrErc As System.Windows.Forms.Label
    Friend WithEvents cmbQrErc As System.Windows.Forms.ComboBox
    Friend WithEvents nudPrintQty As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblPrintQty As System.Windows.Forms.Label
    Friend WithEvents grpPrint As System.Windows.Forms.GroupBox
    Friend WithEvents lblHash As System.Windows.Forms.Label
    Friend WithEvents txtHash As System.Windows.Forms.Label
    Friend WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuDel As System.Windows.Forms.ToolStripMenuItem

End Class
