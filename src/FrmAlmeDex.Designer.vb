<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAlmeDex
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAlmeDex))
        Me.SerialPort = New System.IO.Ports.SerialPort(Me.components)
        Me.LblTxAddress = New System.Windows.Forms.Label()
        Me.GbxTx = New System.Windows.Forms.GroupBox()
        Me.NudTxAddress = New System.Windows.Forms.NumericUpDown()
        Me.LblTxAddressBits = New System.Windows.Forms.Label()
        Me.CbxTxAddressBit5 = New System.Windows.Forms.CheckBox()
        Me.CbxTxAddressBit0 = New System.Windows.Forms.CheckBox()
        Me.CbxTxAddressBit4 = New System.Windows.Forms.CheckBox()
        Me.CbxTxAddressBit1 = New System.Windows.Forms.CheckBox()
        Me.CbxTxAddressBit3 = New System.Windows.Forms.CheckBox()
        Me.CbxTxAddressBit2 = New System.Windows.Forms.CheckBox()
        Me.CbxTxDeviceType = New System.Windows.Forms.ComboBox()
        Me.LblTxDeviceType = New System.Windows.Forms.Label()
        Me.TxtTxChecksum = New System.Windows.Forms.TextBox()
        Me.LblTxChecksum = New System.Windows.Forms.Label()
        Me.TxtTxTelegram = New System.Windows.Forms.TextBox()
        Me.LblTxTelegram = New System.Windows.Forms.Label()
        Me.LblTxDataBits = New System.Windows.Forms.Label()
        Me.BtnTxTransmit = New System.Windows.Forms.Button()
        Me.CbxTxDataBit5 = New System.Windows.Forms.CheckBox()
        Me.NudTxData = New System.Windows.Forms.NumericUpDown()
        Me.CbxTxDataBit0 = New System.Windows.Forms.CheckBox()
        Me.CbxTxDataBit4 = New System.Windows.Forms.CheckBox()
        Me.LblTxData = New System.Windows.Forms.Label()
        Me.CbxTxDataBit1 = New System.Windows.Forms.CheckBox()
        Me.CbxTxDataBit3 = New System.Windows.Forms.CheckBox()
        Me.CbxTxDataBit2 = New System.Windows.Forms.CheckBox()
        Me.TlpAlmeDex = New System.Windows.Forms.TableLayoutPanel()
        Me.GbxRx = New System.Windows.Forms.GroupBox()
        Me.TxtDeviceType = New System.Windows.Forms.TextBox()
        Me.LblDeviceType = New System.Windows.Forms.Label()
        Me.TxtRxChecksum = New System.Windows.Forms.TextBox()
        Me.LblRxChecksum = New System.Windows.Forms.Label()
        Me.TxtRxSubAddress = New System.Windows.Forms.TextBox()
        Me.TxtRxData = New System.Windows.Forms.TextBox()
        Me.TxtRxDeviceAddress = New System.Windows.Forms.TextBox()
        Me.TxtRxTelegram = New System.Windows.Forms.TextBox()
        Me.LblRxTelegram = New System.Windows.Forms.Label()
        Me.LblRxSubAddress = New System.Windows.Forms.Label()
        Me.LblRxDataBits = New System.Windows.Forms.Label()
        Me.CbxRxDataBit5 = New System.Windows.Forms.CheckBox()
        Me.CbxRxDataBit0 = New System.Windows.Forms.CheckBox()
        Me.CbxRxDataBit4 = New System.Windows.Forms.CheckBox()
        Me.LblRxData = New System.Windows.Forms.Label()
        Me.CbxRxDataBit1 = New System.Windows.Forms.CheckBox()
        Me.CbxRxDataBit3 = New System.Windows.Forms.CheckBox()
        Me.LblRxDeviceAddress = New System.Windows.Forms.Label()
        Me.CbxRxDataBit2 = New System.Windows.Forms.CheckBox()
        Me.DgvAlmeDex = New System.Windows.Forms.DataGridView()
        Me.ClmnDirection = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClmnTelegram = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClmnDeviceAddress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClmnData = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClmnAt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnClearTelegramList = New System.Windows.Forms.Button()
        Me.RtbxAlmeDex = New System.Windows.Forms.RichTextBox()
        Me.TspAlmeDex = New System.Windows.Forms.ToolStrip()
        Me.TspLblSerialPortName = New System.Windows.Forms.ToolStripLabel()
        Me.TspCbxSerialPortName = New System.Windows.Forms.ToolStripComboBox()
        Me.TspLblSerialPortState = New System.Windows.Forms.ToolStripLabel()
        Me.TspBtnSerialPortState = New System.Windows.Forms.ToolStripButton()
        Me.TspSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.TspAbout = New System.Windows.Forms.ToolStripLabel()
        Me.TmrFindSerialPortNames = New System.Windows.Forms.Timer(Me.components)
        Me.GbxTx.SuspendLayout()
        CType(Me.NudTxAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudTxData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlpAlmeDex.SuspendLayout()
        Me.GbxRx.SuspendLayout()
        CType(Me.DgvAlmeDex, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TspAlmeDex.SuspendLayout()
        Me.SuspendLayout()
        '
        'SerialPort
        '
        '
        'LblTxAddress
        '
        Me.LblTxAddress.AutoSize = True
        Me.LblTxAddress.Location = New System.Drawing.Point(101, 48)
        Me.LblTxAddress.Name = "LblTxAddress"
        Me.LblTxAddress.Size = New System.Drawing.Size(45, 13)
        Me.LblTxAddress.TabIndex = 4
        Me.LblTxAddress.Text = "Address"
        '
        'GbxTx
        '
        Me.GbxTx.Controls.Add(Me.NudTxAddress)
        Me.GbxTx.Controls.Add(Me.LblTxAddressBits)
        Me.GbxTx.Controls.Add(Me.CbxTxAddressBit5)
        Me.GbxTx.Controls.Add(Me.CbxTxAddressBit0)
        Me.GbxTx.Controls.Add(Me.CbxTxAddressBit4)
        Me.GbxTx.Controls.Add(Me.CbxTxAddressBit1)
        Me.GbxTx.Controls.Add(Me.CbxTxAddressBit3)
        Me.GbxTx.Controls.Add(Me.CbxTxAddressBit2)
        Me.GbxTx.Controls.Add(Me.CbxTxDeviceType)
        Me.GbxTx.Controls.Add(Me.LblTxDeviceType)
        Me.GbxTx.Controls.Add(Me.TxtTxChecksum)
        Me.GbxTx.Controls.Add(Me.LblTxChecksum)
        Me.GbxTx.Controls.Add(Me.TxtTxTelegram)
        Me.GbxTx.Controls.Add(Me.LblTxTelegram)
        Me.GbxTx.Controls.Add(Me.LblTxDataBits)
        Me.GbxTx.Controls.Add(Me.BtnTxTransmit)
        Me.GbxTx.Controls.Add(Me.CbxTxDataBit5)
        Me.GbxTx.Controls.Add(Me.NudTxData)
        Me.GbxTx.Controls.Add(Me.CbxTxDataBit0)
        Me.GbxTx.Controls.Add(Me.CbxTxDataBit4)
        Me.GbxTx.Controls.Add(Me.LblTxData)
        Me.GbxTx.Controls.Add(Me.CbxTxDataBit1)
        Me.GbxTx.Controls.Add(Me.CbxTxDataBit3)
        Me.GbxTx.Controls.Add(Me.LblTxAddress)
        Me.GbxTx.Controls.Add(Me.CbxTxDataBit2)
        Me.GbxTx.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GbxTx.Location = New System.Drawing.Point(3, 33)
        Me.GbxTx.Name = "GbxTx"
        Me.GbxTx.Size = New System.Drawing.Size(290, 260)
        Me.GbxTx.TabIndex = 9
        Me.GbxTx.TabStop = False
        Me.GbxTx.Text = "TX"
        '
        'NudTxAddress
        '
        Me.NudTxAddress.Location = New System.Drawing.Point(152, 46)
        Me.NudTxAddress.Maximum = New Decimal(New Integer() {63, 0, 0, 0})
        Me.NudTxAddress.Name = "NudTxAddress"
        Me.NudTxAddress.Size = New System.Drawing.Size(132, 20)
        Me.NudTxAddress.TabIndex = 43
        '
        'LblTxAddressBits
        '
        Me.LblTxAddressBits.AutoSize = True
        Me.LblTxAddressBits.Location = New System.Drawing.Point(82, 80)
        Me.LblTxAddressBits.Name = "LblTxAddressBits"
        Me.LblTxAddressBits.Size = New System.Drawing.Size(64, 13)
        Me.LblTxAddressBits.TabIndex = 42
        Me.LblTxAddressBits.Text = "Address bits"
        '
        'CbxTxAddressBit5
        '
        Me.CbxTxAddressBit5.AutoSize = True
        Me.CbxTxAddressBit5.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CbxTxAddressBit5.Location = New System.Drawing.Point(152, 72)
        Me.CbxTxAddressBit5.Name = "CbxTxAddressBit5"
        Me.CbxTxAddressBit5.Size = New System.Drawing.Size(17, 31)
        Me.CbxTxAddressBit5.TabIndex = 41
        Me.CbxTxAddressBit5.Text = "5"
        Me.CbxTxAddressBit5.UseVisualStyleBackColor = True
        '
        'CbxTxAddressBit0
        '
        Me.CbxTxAddressBit0.AutoSize = True
        Me.CbxTxAddressBit0.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CbxTxAddressBit0.Location = New System.Drawing.Point(267, 72)
        Me.CbxTxAddressBit0.Name = "CbxTxAddressBit0"
        Me.CbxTxAddressBit0.Size = New System.Drawing.Size(17, 31)
        Me.CbxTxAddressBit0.TabIndex = 36
        Me.CbxTxAddressBit0.Text = "0"
        Me.CbxTxAddressBit0.UseVisualStyleBackColor = True
        '
        'CbxTxAddressBit4
        '
        Me.CbxTxAddressBit4.AutoSize = True
        Me.CbxTxAddressBit4.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CbxTxAddressBit4.Location = New System.Drawing.Point(175, 72)
        Me.CbxTxAddressBit4.Name = "CbxTxAddressBit4"
        Me.CbxTxAddressBit4.Size = New System.Drawing.Size(17, 31)
        Me.CbxTxAddressBit4.TabIndex = 40
        Me.CbxTxAddressBit4.Text = "4"
        Me.CbxTxAddressBit4.UseVisualStyleBackColor = True
        '
        'CbxTxAddressBit1
        '
        Me.CbxTxAddressBit1.AutoSize = True
        Me.CbxTxAddressBit1.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CbxTxAddressBit1.Location = New System.Drawing.Point(244, 72)
        Me.CbxTxAddressBit1.Name = "CbxTxAddressBit1"
        Me.CbxTxAddressBit1.Size = New System.Drawing.Size(17, 31)
        Me.CbxTxAddressBit1.TabIndex = 37
        Me.CbxTxAddressBit1.Text = "1"
        Me.CbxTxAddressBit1.UseVisualStyleBackColor = True
        '
        'CbxTxAddressBit3
        '
        Me.CbxTxAddressBit3.AutoSize = True
        Me.CbxTxAddressBit3.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CbxTxAddressBit3.Location = New System.Drawing.Point(198, 72)
        Me.CbxTxAddressBit3.Name = "CbxTxAddressBit3"
        Me.CbxTxAddressBit3.Size = New System.Drawing.Size(17, 31)
        Me.CbxTxAddressBit3.TabIndex = 39
        Me.CbxTxAddressBit3.Text = "3"
        Me.CbxTxAddressBit3.UseVisualStyleBackColor = True
        '
        'CbxTxAddressBit2
        '
        Me.CbxTxAddressBit2.AutoSize = True
        Me.CbxTxAddressBit2.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CbxTxAddressBit2.Location = New System.Drawing.Point(221, 72)
        Me.CbxTxAddressBit2.Name = "CbxTxAddressBit2"
        Me.CbxTxAddressBit2.Size = New System.Drawing.Size(17, 31)
        Me.CbxTxAddressBit2.TabIndex = 38
        Me.CbxTxAddressBit2.Text = "2"
        Me.CbxTxAddressBit2.UseVisualStyleBackColor = True
        '
        'CbxTxDeviceType
        '
        Me.CbxTxDeviceType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxTxDeviceType.FormattingEnabled = True
        Me.CbxTxDeviceType.Location = New System.Drawing.Point(152, 19)
        Me.CbxTxDeviceType.Name = "CbxTxDeviceType"
        Me.CbxTxDeviceType.Size = New System.Drawing.Size(132, 21)
        Me.CbxTxDeviceType.TabIndex = 35
        '
        'LblTxDeviceType
        '
        Me.LblTxDeviceType.AutoSize = True
        Me.LblTxDeviceType.Location = New System.Drawing.Point(82, 22)
        Me.LblTxDeviceType.Name = "LblTxDeviceType"
        Me.LblTxDeviceType.Size = New System.Drawing.Size(64, 13)
        Me.LblTxDeviceType.TabIndex = 34
        Me.LblTxDeviceType.Text = "Device type"
        '
        'TxtTxChecksum
        '
        Me.TxtTxChecksum.Location = New System.Drawing.Point(152, 172)
        Me.TxtTxChecksum.Name = "TxtTxChecksum"
        Me.TxtTxChecksum.ReadOnly = True
        Me.TxtTxChecksum.Size = New System.Drawing.Size(132, 20)
        Me.TxtTxChecksum.TabIndex = 33
        '
        'LblTxChecksum
        '
        Me.LblTxChecksum.AutoSize = True
        Me.LblTxChecksum.Location = New System.Drawing.Point(63, 175)
        Me.LblTxChecksum.Name = "LblTxChecksum"
        Me.LblTxChecksum.Size = New System.Drawing.Size(83, 13)
        Me.LblTxChecksum.TabIndex = 32
        Me.LblTxChecksum.Text = "Checksum (hex)"
        '
        'TxtTxTelegram
        '
        Me.TxtTxTelegram.Location = New System.Drawing.Point(152, 198)
        Me.TxtTxTelegram.Name = "TxtTxTelegram"
        Me.TxtTxTelegram.ReadOnly = True
        Me.TxtTxTelegram.Size = New System.Drawing.Size(132, 20)
        Me.TxtTxTelegram.TabIndex = 26
        '
        'LblTxTelegram
        '
        Me.LblTxTelegram.AutoSize = True
        Me.LblTxTelegram.Location = New System.Drawing.Point(69, 201)
        Me.LblTxTelegram.Name = "LblTxTelegram"
        Me.LblTxTelegram.Size = New System.Drawing.Size(77, 13)
        Me.LblTxTelegram.TabIndex = 25
        Me.LblTxTelegram.Text = "Telegram (hex)"
        '
        'LblTxDataBits
        '
        Me.LblTxDataBits.AutoSize = True
        Me.LblTxDataBits.Location = New System.Drawing.Point(97, 143)
        Me.LblTxDataBits.Name = "LblTxDataBits"
        Me.LblTxDataBits.Size = New System.Drawing.Size(49, 13)
        Me.LblTxDataBits.TabIndex = 22
        Me.LblTxDataBits.Text = "Data bits"
        '
        'BtnTxTransmit
        '
        Me.BtnTxTransmit.Location = New System.Drawing.Point(6, 224)
        Me.BtnTxTransmit.Name = "BtnTxTransmit"
        Me.BtnTxTransmit.Size = New System.Drawing.Size(278, 30)
        Me.BtnTxTransmit.TabIndex = 14
        Me.BtnTxTransmit.Text = "Transmit"
        Me.BtnTxTransmit.UseVisualStyleBackColor = True
        '
        'CbxTxDataBit5
        '
        Me.CbxTxDataBit5.AutoSize = True
        Me.CbxTxDataBit5.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CbxTxDataBit5.Location = New System.Drawing.Point(152, 135)
        Me.CbxTxDataBit5.Name = "CbxTxDataBit5"
        Me.CbxTxDataBit5.Size = New System.Drawing.Size(17, 31)
        Me.CbxTxDataBit5.TabIndex = 11
        Me.CbxTxDataBit5.Text = "5"
        Me.CbxTxDataBit5.UseVisualStyleBackColor = True
        '
        'NudTxData
        '
        Me.NudTxData.Location = New System.Drawing.Point(152, 109)
        Me.NudTxData.Maximum = New Decimal(New Integer() {63, 0, 0, 0})
        Me.NudTxData.Name = "NudTxData"
        Me.NudTxData.Size = New System.Drawing.Size(132, 20)
        Me.NudTxData.TabIndex = 21
        '
        'CbxTxDataBit0
        '
        Me.CbxTxDataBit0.AutoSize = True
        Me.CbxTxDataBit0.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CbxTxDataBit0.Location = New System.Drawing.Point(267, 135)
        Me.CbxTxDataBit0.Name = "CbxTxDataBit0"
        Me.CbxTxDataBit0.Size = New System.Drawing.Size(17, 31)
        Me.CbxTxDataBit0.TabIndex = 6
        Me.CbxTxDataBit0.Text = "0"
        Me.CbxTxDataBit0.UseVisualStyleBackColor = True
        '
        'CbxTxDataBit4
        '
        Me.CbxTxDataBit4.AutoSize = True
        Me.CbxTxDataBit4.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CbxTxDataBit4.Location = New System.Drawing.Point(175, 135)
        Me.CbxTxDataBit4.Name = "CbxTxDataBit4"
        Me.CbxTxDataBit4.Size = New System.Drawing.Size(17, 31)
        Me.CbxTxDataBit4.TabIndex = 10
        Me.CbxTxDataBit4.Text = "4"
        Me.CbxTxDataBit4.UseVisualStyleBackColor = True
        '
        'LblTxData
        '
        Me.LblTxData.AutoSize = True
        Me.LblTxData.Location = New System.Drawing.Point(116, 111)
        Me.LblTxData.Name = "LblTxData"
        Me.LblTxData.Size = New System.Drawing.Size(30, 13)
        Me.LblTxData.TabIndex = 20
        Me.LblTxData.Text = "Data"
        '
        'CbxTxDataBit1
        '
        Me.CbxTxDataBit1.AutoSize = True
        Me.CbxTxDataBit1.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CbxTxDataBit1.Location = New System.Drawing.Point(244, 135)
        Me.CbxTxDataBit1.Name = "CbxTxDataBit1"
        Me.CbxTxDataBit1.Size = New System.Drawing.Size(17, 31)
        Me.CbxTxDataBit1.TabIndex = 7
        Me.CbxTxDataBit1.Text = "1"
        Me.CbxTxDataBit1.UseVisualStyleBackColor = True
        '
        'CbxTxDataBit3
        '
        Me.CbxTxDataBit3.AutoSize = True
        Me.CbxTxDataBit3.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CbxTxDataBit3.Location = New System.Drawing.Point(198, 135)
        Me.CbxTxDataBit3.Name = "CbxTxDataBit3"
        Me.CbxTxDataBit3.Size = New System.Drawing.Size(17, 31)
        Me.CbxTxDataBit3.TabIndex = 9
        Me.CbxTxDataBit3.Text = "3"
        Me.CbxTxDataBit3.UseVisualStyleBackColor = True
        '
        'CbxTxDataBit2
        '
        Me.CbxTxDataBit2.AutoSize = True
        Me.CbxTxDataBit2.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CbxTxDataBit2.Location = New System.Drawing.Point(221, 135)
        Me.CbxTxDataBit2.Name = "CbxTxDataBit2"
        Me.CbxTxDataBit2.Size = New System.Drawing.Size(17, 31)
        Me.CbxTxDataBit2.TabIndex = 8
        Me.CbxTxDataBit2.Text = "2"
        Me.CbxTxDataBit2.UseVisualStyleBackColor = True
        '
        'TlpAlmeDex
        '
        Me.TlpAlmeDex.ColumnCount = 2
        Me.TlpAlmeDex.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 296.0!))
        Me.TlpAlmeDex.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpAlmeDex.Controls.Add(Me.GbxRx, 0, 2)
        Me.TlpAlmeDex.Controls.Add(Me.GbxTx, 0, 1)
        Me.TlpAlmeDex.Controls.Add(Me.DgvAlmeDex, 1, 1)
        Me.TlpAlmeDex.Controls.Add(Me.BtnClearTelegramList, 0, 3)
        Me.TlpAlmeDex.Controls.Add(Me.RtbxAlmeDex, 0, 4)
        Me.TlpAlmeDex.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpAlmeDex.Location = New System.Drawing.Point(0, 0)
        Me.TlpAlmeDex.Name = "TlpAlmeDex"
        Me.TlpAlmeDex.RowCount = 5
        Me.TlpAlmeDex.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TlpAlmeDex.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 266.0!))
        Me.TlpAlmeDex.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 218.0!))
        Me.TlpAlmeDex.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TlpAlmeDex.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpAlmeDex.Size = New System.Drawing.Size(884, 696)
        Me.TlpAlmeDex.TabIndex = 16
        '
        'GbxRx
        '
        Me.GbxRx.Controls.Add(Me.TxtDeviceType)
        Me.GbxRx.Controls.Add(Me.LblDeviceType)
        Me.GbxRx.Controls.Add(Me.TxtRxChecksum)
        Me.GbxRx.Controls.Add(Me.LblRxChecksum)
        Me.GbxRx.Controls.Add(Me.TxtRxSubAddress)
        Me.GbxRx.Controls.Add(Me.TxtRxData)
        Me.GbxRx.Controls.Add(Me.TxtRxDeviceAddress)
        Me.GbxRx.Controls.Add(Me.TxtRxTelegram)
        Me.GbxRx.Controls.Add(Me.LblRxTelegram)
        Me.GbxRx.Controls.Add(Me.LblRxSubAddress)
        Me.GbxRx.Controls.Add(Me.LblRxDataBits)
        Me.GbxRx.Controls.Add(Me.CbxRxDataBit5)
        Me.GbxRx.Controls.Add(Me.CbxRxDataBit0)
        Me.GbxRx.Controls.Add(Me.CbxRxDataBit4)
        Me.GbxRx.Controls.Add(Me.LblRxData)
        Me.GbxRx.Controls.Add(Me.CbxRxDataBit1)
        Me.GbxRx.Controls.Add(Me.CbxRxDataBit3)
        Me.GbxRx.Controls.Add(Me.LblRxDeviceAddress)
        Me.GbxRx.Controls.Add(Me.CbxRxDataBit2)
        Me.GbxRx.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GbxRx.Location = New System.Drawing.Point(3, 299)
        Me.GbxRx.Name = "GbxRx"
        Me.GbxRx.Size = New System.Drawing.Size(290, 212)
        Me.GbxRx.TabIndex = 27
        Me.GbxRx.TabStop = False
        Me.GbxRx.Text = "RX"
        '
        'TxtDeviceType
        '
        Me.TxtDeviceType.Location = New System.Drawing.Point(152, 19)
        Me.TxtDeviceType.Name = "TxtDeviceType"
        Me.TxtDeviceType.ReadOnly = True
        Me.TxtDeviceType.Size = New System.Drawing.Size(132, 20)
        Me.TxtDeviceType.TabIndex = 33
        '
        'LblDeviceType
        '
        Me.LblDeviceType.AutoSize = True
        Me.LblDeviceType.Location = New System.Drawing.Point(82, 22)
        Me.LblDeviceType.Name = "LblDeviceType"
        Me.LblDeviceType.Size = New System.Drawing.Size(64, 13)
        Me.LblDeviceType.TabIndex = 32
        Me.LblDeviceType.Text = "Device type"
        '
        'TxtRxChecksum
        '
        Me.TxtRxChecksum.Location = New System.Drawing.Point(152, 160)
        Me.TxtRxChecksum.Name = "TxtRxChecksum"
        Me.TxtRxChecksum.ReadOnly = True
        Me.TxtRxChecksum.Size = New System.Drawing.Size(132, 20)
        Me.TxtRxChecksum.TabIndex = 31
        '
        'LblRxChecksum
        '
        Me.LblRxChecksum.AutoSize = True
        Me.LblRxChecksum.Location = New System.Drawing.Point(63, 163)
        Me.LblRxChecksum.Name = "LblRxChecksum"
        Me.LblRxChecksum.Size = New System.Drawing.Size(83, 13)
        Me.LblRxChecksum.TabIndex = 30
        Me.LblRxChecksum.Text = "Checksum (hex)"
        '
        'TxtRxSubAddress
        '
        Me.TxtRxSubAddress.Location = New System.Drawing.Point(152, 134)
        Me.TxtRxSubAddress.Name = "TxtRxSubAddress"
        Me.TxtRxSubAddress.ReadOnly = True
        Me.TxtRxSubAddress.Size = New System.Drawing.Size(132, 20)
        Me.TxtRxSubAddress.TabIndex = 29
        '
        'TxtRxData
        '
        Me.TxtRxData.Location = New System.Drawing.Point(152, 71)
        Me.TxtRxData.Name = "TxtRxData"
        Me.TxtRxData.ReadOnly = True
        Me.TxtRxData.Size = New System.Drawing.Size(132, 20)
        Me.TxtRxData.TabIndex = 28
        '
        'TxtRxDeviceAddress
        '
        Me.TxtRxDeviceAddress.Location = New System.Drawing.Point(152, 45)
        Me.TxtRxDeviceAddress.Name = "TxtRxDeviceAddress"
        Me.TxtRxDeviceAddress.ReadOnly = True
        Me.TxtRxDeviceAddress.Size = New System.Drawing.Size(132, 20)
        Me.TxtRxDeviceAddress.TabIndex = 27
        '
        'TxtRxTelegram
        '
        Me.TxtRxTelegram.Location = New System.Drawing.Point(152, 186)
        Me.TxtRxTelegram.Name = "TxtRxTelegram"
        Me.TxtRxTelegram.ReadOnly = True
        Me.TxtRxTelegram.Size = New System.Drawing.Size(132, 20)
        Me.TxtRxTelegram.TabIndex = 26
        '
        'LblRxTelegram
        '
        Me.LblRxTelegram.AutoSize = True
        Me.LblRxTelegram.Location = New System.Drawing.Point(69, 189)
        Me.LblRxTelegram.Name = "LblRxTelegram"
        Me.LblRxTelegram.Size = New System.Drawing.Size(77, 13)
        Me.LblRxTelegram.TabIndex = 25
        Me.LblRxTelegram.Text = "Telegram (hex)"
        '
        'LblRxSubAddress
        '
        Me.LblRxSubAddress.AutoSize = True
        Me.LblRxSubAddress.Location = New System.Drawing.Point(6, 137)
        Me.LblRxSubAddress.Name = "LblRxSubAddress"
        Me.LblRxSubAddress.Size = New System.Drawing.Size(140, 13)
        Me.LblRxSubAddress.TabIndex = 23
        Me.LblRxSubAddress.Text = "Data bit (1 to 5, subaddress)"
        '
        'LblRxDataBits
        '
        Me.LblRxDataBits.AutoSize = True
        Me.LblRxDataBits.Location = New System.Drawing.Point(97, 105)
        Me.LblRxDataBits.Name = "LblRxDataBits"
        Me.LblRxDataBits.Size = New System.Drawing.Size(49, 13)
        Me.LblRxDataBits.TabIndex = 22
        Me.LblRxDataBits.Text = "Data bits"
        '
        'CbxRxDataBit5
        '
        Me.CbxRxDataBit5.AutoSize = True
        Me.CbxRxDataBit5.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CbxRxDataBit5.Enabled = False
        Me.CbxRxDataBit5.Location = New System.Drawing.Point(152, 97)
        Me.CbxRxDataBit5.Name = "CbxRxDataBit5"
        Me.CbxRxDataBit5.Size = New System.Drawing.Size(17, 31)
        Me.CbxRxDataBit5.TabIndex = 11
        Me.CbxRxDataBit5.Text = "5"
        Me.CbxRxDataBit5.UseVisualStyleBackColor = True
        '
        'CbxRxDataBit0
        '
        Me.CbxRxDataBit0.AutoSize = True
        Me.CbxRxDataBit0.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CbxRxDataBit0.Enabled = False
        Me.CbxRxDataBit0.Location = New System.Drawing.Point(267, 97)
        Me.CbxRxDataBit0.Name = "CbxRxDataBit0"
        Me.CbxRxDataBit0.Size = New System.Drawing.Size(17, 31)
        Me.CbxRxDataBit0.TabIndex = 6
        Me.CbxRxDataBit0.Text = "0"
        Me.CbxRxDataBit0.UseVisualStyleBackColor = True
        '
        'CbxRxDataBit4
        '
        Me.CbxRxDataBit4.AutoSize = True
        Me.CbxRxDataBit4.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CbxRxDataBit4.Enabled = False
        Me.CbxRxDataBit4.Location = New System.Drawing.Point(175, 97)
        Me.CbxRxDataBit4.Name = "CbxRxDataBit4"
        Me.CbxRxDataBit4.Size = New System.Drawing.Size(17, 31)
        Me.CbxRxDataBit4.TabIndex = 10
        Me.CbxRxDataBit4.Text = "4"
        Me.CbxRxDataBit4.UseVisualStyleBackColor = True
        '
        'LblRxData
        '
        Me.LblRxData.AutoSize = True
        Me.LblRxData.Location = New System.Drawing.Point(116, 74)
        Me.LblRxData.Name = "LblRxData"
        Me.LblRxData.Size = New System.Drawing.Size(30, 13)
        Me.LblRxData.TabIndex = 20
        Me.LblRxData.Text = "Data"
        '
        'CbxRxDataBit1
        '
        Me.CbxRxDataBit1.AutoSize = True
        Me.CbxRxDataBit1.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CbxRxDataBit1.Enabled = False
        Me.CbxRxDataBit1.Location = New System.Drawing.Point(244, 97)
        Me.CbxRxDataBit1.Name = "CbxRxDataBit1"
        Me.CbxRxDataBit1.Size = New System.Drawing.Size(17, 31)
        Me.CbxRxDataBit1.TabIndex = 7
        Me.CbxRxDataBit1.Text = "1"
        Me.CbxRxDataBit1.UseVisualStyleBackColor = True
        '
        'CbxRxDataBit3
        '
        Me.CbxRxDataBit3.AutoSize = True
        Me.CbxRxDataBit3.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CbxRxDataBit3.Enabled = False
        Me.CbxRxDataBit3.Location = New System.Drawing.Point(198, 97)
        Me.CbxRxDataBit3.Name = "CbxRxDataBit3"
        Me.CbxRxDataBit3.Size = New System.Drawing.Size(17, 31)
        Me.CbxRxDataBit3.TabIndex = 9
        Me.CbxRxDataBit3.Text = "3"
        Me.CbxRxDataBit3.UseVisualStyleBackColor = True
        '
        'LblRxDeviceAddress
        '
        Me.LblRxDeviceAddress.AutoSize = True
        Me.LblRxDeviceAddress.Location = New System.Drawing.Point(65, 48)
        Me.LblRxDeviceAddress.Name = "LblRxDeviceAddress"
        Me.LblRxDeviceAddress.Size = New System.Drawing.Size(81, 13)
        Me.LblRxDeviceAddress.TabIndex = 4
        Me.LblRxDeviceAddress.Text = "Device address"
        '
        'CbxRxDataBit2
        '
        Me.CbxRxDataBit2.AutoSize = True
        Me.CbxRxDataBit2.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CbxRxDataBit2.Enabled = False
        Me.CbxRxDataBit2.Location = New System.Drawing.Point(221, 97)
        Me.CbxRxDataBit2.Name = "CbxRxDataBit2"
        Me.CbxRxDataBit2.Size = New System.Drawing.Size(17, 31)
        Me.CbxRxDataBit2.TabIndex = 8
        Me.CbxRxDataBit2.Text = "2"
        Me.CbxRxDataBit2.UseVisualStyleBackColor = True
        '
        'DgvAlmeDex
        '
        Me.DgvAlmeDex.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvAlmeDex.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClmnDirection, Me.ClmnTelegram, Me.ClmnDeviceAddress, Me.ClmnData, Me.ClmnAt})
        Me.DgvAlmeDex.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvAlmeDex.Location = New System.Drawing.Point(299, 33)
        Me.DgvAlmeDex.Name = "DgvAlmeDex"
        Me.TlpAlmeDex.SetRowSpan(Me.DgvAlmeDex, 3)
        Me.DgvAlmeDex.Size = New System.Drawing.Size(582, 514)
        Me.DgvAlmeDex.TabIndex = 28
        '
        'ClmnDirection
        '
        Me.ClmnDirection.HeaderText = "Direction"
        Me.ClmnDirection.Name = "ClmnDirection"
        Me.ClmnDirection.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ClmnTelegram
        '
        Me.ClmnTelegram.HeaderText = "Telegram"
        Me.ClmnTelegram.Name = "ClmnTelegram"
        Me.ClmnTelegram.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ClmnDeviceAddress
        '
        Me.ClmnDeviceAddress.HeaderText = "Device (Address)"
        Me.ClmnDeviceAddress.Name = "ClmnDeviceAddress"
        Me.ClmnDeviceAddress.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ClmnData
        '
        Me.ClmnData.HeaderText = "Data"
        Me.ClmnData.Name = "ClmnData"
        Me.ClmnData.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ClmnAt
        '
        Me.ClmnAt.HeaderText = "@ (Time)"
        Me.ClmnAt.Name = "ClmnAt"
        Me.ClmnAt.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'BtnClearTelegramList
        '
        Me.BtnClearTelegramList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnClearTelegramList.Location = New System.Drawing.Point(3, 517)
        Me.BtnClearTelegramList.Name = "BtnClearTelegramList"
        Me.BtnClearTelegramList.Size = New System.Drawing.Size(290, 30)
        Me.BtnClearTelegramList.TabIndex = 29
        Me.BtnClearTelegramList.Text = "Clear telegram list"
        Me.BtnClearTelegramList.UseVisualStyleBackColor = True
        '
        'RtbxAlmeDex
        '
        Me.TlpAlmeDex.SetColumnSpan(Me.RtbxAlmeDex, 2)
        Me.RtbxAlmeDex.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RtbxAlmeDex.Location = New System.Drawing.Point(3, 553)
        Me.RtbxAlmeDex.Name = "RtbxAlmeDex"
        Me.RtbxAlmeDex.ReadOnly = True
        Me.RtbxAlmeDex.Size = New System.Drawing.Size(878, 140)
        Me.RtbxAlmeDex.TabIndex = 30
        Me.RtbxAlmeDex.Text = resources.GetString("RtbxAlmeDex.Text")
        Me.RtbxAlmeDex.WordWrap = False
        '
        'TspAlmeDex
        '
        Me.TspAlmeDex.GripMargin = New System.Windows.Forms.Padding(3)
        Me.TspAlmeDex.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TspLblSerialPortName, Me.TspCbxSerialPortName, Me.TspLblSerialPortState, Me.TspBtnSerialPortState, Me.TspSeparator, Me.TspAbout})
        Me.TspAlmeDex.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.TspAlmeDex.Location = New System.Drawing.Point(0, 0)
        Me.TspAlmeDex.Name = "TspAlmeDex"
        Me.TspAlmeDex.Padding = New System.Windows.Forms.Padding(0)
        Me.TspAlmeDex.Size = New System.Drawing.Size(884, 29)
        Me.TspAlmeDex.TabIndex = 18
        '
        'TspLblSerialPortName
        '
        Me.TspLblSerialPortName.Name = "TspLblSerialPortName"
        Me.TspLblSerialPortName.Padding = New System.Windows.Forms.Padding(3)
        Me.TspLblSerialPortName.Size = New System.Drawing.Size(99, 26)
        Me.TspLblSerialPortName.Text = "Serial port name"
        '
        'TspCbxSerialPortName
        '
        Me.TspCbxSerialPortName.BackColor = System.Drawing.SystemColors.Window
        Me.TspCbxSerialPortName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TspCbxSerialPortName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TspCbxSerialPortName.ForeColor = System.Drawing.Color.Blue
        Me.TspCbxSerialPortName.IntegralHeight = False
        Me.TspCbxSerialPortName.Margin = New System.Windows.Forms.Padding(0)
        Me.TspCbxSerialPortName.Name = "TspCbxSerialPortName"
        Me.TspCbxSerialPortName.Padding = New System.Windows.Forms.Padding(3)
        Me.TspCbxSerialPortName.Size = New System.Drawing.Size(75, 29)
        '
        'TspLblSerialPortState
        '
        Me.TspLblSerialPortState.Name = "TspLblSerialPortState"
        Me.TspLblSerialPortState.Padding = New System.Windows.Forms.Padding(3)
        Me.TspLblSerialPortState.Size = New System.Drawing.Size(94, 26)
        Me.TspLblSerialPortState.Text = "Serial port state"
        '
        'TspBtnSerialPortState
        '
        Me.TspBtnSerialPortState.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TspBtnSerialPortState.Image = CType(resources.GetObject("TspBtnSerialPortState.Image"), System.Drawing.Image)
        Me.TspBtnSerialPortState.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TspBtnSerialPortState.Name = "TspBtnSerialPortState"
        Me.TspBtnSerialPortState.Padding = New System.Windows.Forms.Padding(3)
        Me.TspBtnSerialPortState.Size = New System.Drawing.Size(50, 26)
        Me.TspBtnSerialPortState.Text = "COM*"
        '
        'TspSeparator
        '
        Me.TspSeparator.Name = "TspSeparator"
        Me.TspSeparator.Size = New System.Drawing.Size(6, 29)
        '
        'TspAbout
        '
        Me.TspAbout.Name = "TspAbout"
        Me.TspAbout.Size = New System.Drawing.Size(40, 26)
        Me.TspAbout.Text = "About"
        '
        'TmrFindSerialPortNames
        '
        '
        'FrmAlmeDex
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(884, 696)
        Me.Controls.Add(Me.TspAlmeDex)
        Me.Controls.Add(Me.TlpAlmeDex)
        Me.Name = "FrmAlmeDex"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PRIVIVAN Controller - Serial tester"
        Me.GbxTx.ResumeLayout(False)
        Me.GbxTx.PerformLayout()
        CType(Me.NudTxAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudTxData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlpAlmeDex.ResumeLayout(False)
        Me.GbxRx.ResumeLayout(False)
        Me.GbxRx.PerformLayout()
        CType(Me.DgvAlmeDex, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TspAlmeDex.ResumeLayout(False)
        Me.TspAlmeDex.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SerialPort As System.IO.Ports.SerialPort
    Friend WithEvents LblTxAddress As System.Windows.Forms.Label
    Friend WithEvents GbxTx As System.Windows.Forms.GroupBox
    Friend WithEvents CbxTxDataBit5 As System.Windows.Forms.CheckBox
    Friend WithEvents CbxTxDataBit4 As System.Windows.Forms.CheckBox
    Friend WithEvents CbxTxDataBit3 As System.Windows.Forms.CheckBox
    Friend WithEvents CbxTxDataBit2 As System.Windows.Forms.CheckBox
    Friend WithEvents CbxTxDataBit1 As System.Windows.Forms.CheckBox
    Friend WithEvents CbxTxDataBit0 As System.Windows.Forms.CheckBox
    Friend WithEvents BtnTxTransmit As System.Windows.Forms.Button
    Friend WithEvents TlpAlmeDex As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TspAlmeDex As System.Windows.Forms.ToolStrip
    Friend WithEvents TspLblSerialPortName As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TspCbxSerialPortName As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents TspLblSerialPortState As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TspBtnSerialPortState As System.Windows.Forms.ToolStripButton
    Friend WithEvents LblTxData As System.Windows.Forms.Label
    Friend WithEvents TxtTxTelegram As System.Windows.Forms.TextBox
    Friend WithEvents LblTxTelegram As System.Windows.Forms.Label
    Friend WithEvents NudTxAddress As System.Windows.Forms.NumericUpDown
    Friend WithEvents NudTxData As System.Windows.Forms.NumericUpDown
    Friend WithEvents LblTxDataBits As System.Windows.Forms.Label
    Friend WithEvents GbxRx As System.Windows.Forms.GroupBox
    Friend WithEvents TxtRxSubAddress As System.Windows.Forms.TextBox
    Friend WithEvents TxtRxData As System.Windows.Forms.TextBox
    Friend WithEvents TxtRxDeviceAddress As System.Windows.Forms.TextBox
    Friend WithEvents TxtRxTelegram As System.Windows.Forms.TextBox
    Friend WithEvents LblRxTelegram As System.Windows.Forms.Label
    Friend WithEvents LblRxSubAddress As System.Windows.Forms.Label
    Friend WithEvents LblRxDataBits As System.Windows.Forms.Label
    Friend WithEvents CbxRxDataBit5 As System.Windows.Forms.CheckBox
    Friend WithEvents CbxRxDataBit0 As System.Windows.Forms.CheckBox
    Friend WithEvents CbxRxDataBit4 As System.Windows.Forms.CheckBox
    Friend WithEvents LblRxData As System.Windows.Forms.Label
    Friend WithEvents CbxRxDataBit1 As System.Windows.Forms.CheckBox
    Friend WithEvents CbxRxDataBit3 As System.Windows.Forms.CheckBox
    Friend WithEvents LblRxDeviceAddress As System.Windows.Forms.Label
    Friend WithEvents CbxRxDataBit2 As System.Windows.Forms.CheckBox
    Friend WithEvents DgvAlmeDex As System.Windows.Forms.DataGridView
    Friend WithEvents TxtTxChecksum As System.Windows.Forms.TextBox
    Friend WithEvents LblTxChecksum As System.Windows.Forms.Label
    Friend WithEvents TxtRxChecksum As System.Windows.Forms.TextBox
    Friend WithEvents LblRxChecksum As System.Windows.Forms.Label
    Friend WithEvents BtnClearTelegramList As System.Windows.Forms.Button
    Friend WithEvents LblTxAddressBits As System.Windows.Forms.Label
    Friend WithEvents CbxTxAddressBit5 As System.Windows.Forms.CheckBox
    Friend WithEvents CbxTxAddressBit0 As System.Windows.Forms.CheckBox
    Friend WithEvents CbxTxAddressBit4 As System.Windows.Forms.CheckBox
    Friend WithEvents CbxTxAddressBit1 As System.Windows.Forms.CheckBox
    Friend WithEvents CbxTxAddressBit3 As System.Windows.Forms.CheckBox
    Friend WithEvents CbxTxAddressBit2 As System.Windows.Forms.CheckBox
    Friend WithEvents CbxTxDeviceType As System.Windows.Forms.ComboBox
    Friend WithEvents LblTxDeviceType As System.Windows.Forms.Label
    Friend WithEvents TxtDeviceType As System.Windows.Forms.TextBox
    Friend WithEvents LblDeviceType As System.Windows.Forms.Label
    Friend WithEvents ClmnDirection As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClmnTelegram As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClmnDeviceAddress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClmnData As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClmnAt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RtbxAlmeDex As System.Windows.Forms.RichTextBox
    Friend WithEvents TspSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TspAbout As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TmrFindSerialPortNames As System.Windows.Forms.Timer

End Class
