<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbCom = New System.Windows.Forms.ComboBox()
        Me.lbDevName = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbVersion = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbUseTime = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btDisConn = New System.Windows.Forms.Button()
        Me.btConnect = New System.Windows.Forms.Button()
        Me.btEnd = New System.Windows.Forms.Button()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.txbValueCH1 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.txbFlow5CH2 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txbDac1CH2 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txbDac2CH2 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txbDac3CH2 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txbFlow6CH2 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txbDac4CH2 = New System.Windows.Forms.TextBox()
        Me.txbDac5CH2 = New System.Windows.Forms.TextBox()
        Me.txbFlow4CH2 = New System.Windows.Forms.TextBox()
        Me.txbDac6CH2 = New System.Windows.Forms.TextBox()
        Me.txbFlow3CH2 = New System.Windows.Forms.TextBox()
        Me.txbFlow1CH2 = New System.Windows.Forms.TextBox()
        Me.txbFlow2CH2 = New System.Windows.Forms.TextBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.txbFlow2CH1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txbDac1CH1 = New System.Windows.Forms.TextBox()
        Me.txbDac2CH1 = New System.Windows.Forms.TextBox()
        Me.txbDac3CH1 = New System.Windows.Forms.TextBox()
        Me.txbFlow6CH1 = New System.Windows.Forms.TextBox()
        Me.txbDac4CH1 = New System.Windows.Forms.TextBox()
        Me.txbDac5CH1 = New System.Windows.Forms.TextBox()
        Me.txbFlow5CH1 = New System.Windows.Forms.TextBox()
        Me.txbDac6CH1 = New System.Windows.Forms.TextBox()
        Me.txbFlow1CH1 = New System.Windows.Forms.TextBox()
        Me.txbFlow4CH1 = New System.Windows.Forms.TextBox()
        Me.txbFlow3CH1 = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txbValueCH2 = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txbOffsetCH1 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txbOffsetCH2 = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txbGainCH2 = New System.Windows.Forms.TextBox()
        Me.txbGainCH1 = New System.Windows.Forms.TextBox()
        Me.btnMechSet = New System.Windows.Forms.Button()
        Me.btnMachSetGet = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lbStatus = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txbVoltCH2 = New System.Windows.Forms.TextBox()
        Me.txbVoltCH1 = New System.Windows.Forms.TextBox()
        Me.btnVoltSet = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.txbOffset = New System.Windows.Forms.TextBox()
        Me.btnCorrect = New System.Windows.Forms.Button()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txbSection = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txbCoeff = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.chbAnalogSW = New System.Windows.Forms.CheckBox()
        Me.btnAnalogSet = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txbAnalogCH2 = New System.Windows.Forms.TextBox()
        Me.txbAnalogCH1 = New System.Windows.Forms.TextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.dtpHm = New System.Windows.Forms.DateTimePicker()
        Me.dtpYmd = New System.Windows.Forms.DateTimePicker()
        Me.btnTimeget = New System.Windows.Forms.Button()
        Me.btnTimeset = New System.Windows.Forms.Button()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(659, 138)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "製品名称"
        '
        'cmbCom
        '
        Me.cmbCom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCom.FormattingEnabled = True
        Me.cmbCom.Location = New System.Drawing.Point(258, 27)
        Me.cmbCom.Name = "cmbCom"
        Me.cmbCom.Size = New System.Drawing.Size(75, 20)
        Me.cmbCom.TabIndex = 1
        '
        'lbDevName
        '
        Me.lbDevName.AutoSize = True
        Me.lbDevName.Location = New System.Drawing.Point(15, 22)
        Me.lbDevName.Name = "lbDevName"
        Me.lbDevName.Size = New System.Drawing.Size(79, 12)
        Me.lbDevName.TabIndex = 0
        Me.lbDevName.Text = "Not connected"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(659, 102)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 12)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "バージョン"
        '
        'lbVersion
        '
        Me.lbVersion.AutoSize = True
        Me.lbVersion.Location = New System.Drawing.Point(15, 45)
        Me.lbVersion.Name = "lbVersion"
        Me.lbVersion.Size = New System.Drawing.Size(43, 12)
        Me.lbVersion.TabIndex = 0
        Me.lbVersion.Text = "Ver*.**"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(639, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "使用時間"
        '
        'lbUseTime
        '
        Me.lbUseTime.AutoSize = True
        Me.lbUseTime.Location = New System.Drawing.Point(708, 39)
        Me.lbUseTime.Name = "lbUseTime"
        Me.lbUseTime.Size = New System.Drawing.Size(47, 12)
        Me.lbUseTime.TabIndex = 0
        Me.lbUseTime.Text = "*****分"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(197, 30)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 12)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "COM Port"
        '
        'btDisConn
        '
        Me.btDisConn.Location = New System.Drawing.Point(355, 63)
        Me.btDisConn.Name = "btDisConn"
        Me.btDisConn.Size = New System.Drawing.Size(75, 23)
        Me.btDisConn.TabIndex = 2
        Me.btDisConn.Text = "Disconnect"
        Me.btDisConn.UseVisualStyleBackColor = True
        '
        'btConnect
        '
        Me.btConnect.Location = New System.Drawing.Point(355, 27)
        Me.btConnect.Name = "btConnect"
        Me.btConnect.Size = New System.Drawing.Size(75, 23)
        Me.btConnect.TabIndex = 3
        Me.btConnect.Text = "Connect"
        Me.btConnect.UseVisualStyleBackColor = True
        '
        'btEnd
        '
        Me.btEnd.Location = New System.Drawing.Point(44, 159)
        Me.btEnd.Name = "btEnd"
        Me.btEnd.Size = New System.Drawing.Size(386, 23)
        Me.btEnd.TabIndex = 41
        Me.btEnd.Text = "Close"
        Me.btEnd.UseVisualStyleBackColor = True
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 19200
        Me.SerialPort1.ReadTimeout = 200
        Me.SerialPort1.WriteTimeout = 200
        '
        'txbValueCH1
        '
        Me.txbValueCH1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbValueCH1.Location = New System.Drawing.Point(44, 29)
        Me.txbValueCH1.MaxLength = 3
        Me.txbValueCH1.Name = "txbValueCH1"
        Me.txbValueCH1.Size = New System.Drawing.Size(100, 19)
        Me.txbValueCH1.TabIndex = 4
        Me.txbValueCH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox9)
        Me.GroupBox1.Controls.Add(Me.GroupBox8)
        Me.GroupBox1.Controls.Add(Me.GroupBox7)
        Me.GroupBox1.Controls.Add(Me.GroupBox6)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.btnMechSet)
        Me.GroupBox1.Controls.Add(Me.btnMachSetGet)
        Me.GroupBox1.Location = New System.Drawing.Point(23, 195)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(553, 337)
        Me.GroupBox1.TabIndex = 100
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "機器設定"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.txbFlow5CH2)
        Me.GroupBox9.Controls.Add(Me.Label16)
        Me.GroupBox9.Controls.Add(Me.Label31)
        Me.GroupBox9.Controls.Add(Me.txbDac1CH2)
        Me.GroupBox9.Controls.Add(Me.Label30)
        Me.GroupBox9.Controls.Add(Me.Label8)
        Me.GroupBox9.Controls.Add(Me.Label29)
        Me.GroupBox9.Controls.Add(Me.txbDac2CH2)
        Me.GroupBox9.Controls.Add(Me.Label28)
        Me.GroupBox9.Controls.Add(Me.txbDac3CH2)
        Me.GroupBox9.Controls.Add(Me.Label27)
        Me.GroupBox9.Controls.Add(Me.txbFlow6CH2)
        Me.GroupBox9.Controls.Add(Me.Label26)
        Me.GroupBox9.Controls.Add(Me.txbDac4CH2)
        Me.GroupBox9.Controls.Add(Me.txbDac5CH2)
        Me.GroupBox9.Controls.Add(Me.txbFlow4CH2)
        Me.GroupBox9.Controls.Add(Me.txbDac6CH2)
        Me.GroupBox9.Controls.Add(Me.txbFlow3CH2)
        Me.GroupBox9.Controls.Add(Me.txbFlow1CH2)
        Me.GroupBox9.Controls.Add(Me.txbFlow2CH2)
        Me.GroupBox9.Location = New System.Drawing.Point(16, 210)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(525, 82)
        Me.GroupBox9.TabIndex = 100
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "DAC CH2"
        '
        'txbFlow5CH2
        '
        Me.txbFlow5CH2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbFlow5CH2.Location = New System.Drawing.Point(360, 27)
        Me.txbFlow5CH2.MaxLength = 3
        Me.txbFlow5CH2.Name = "txbFlow5CH2"
        Me.txbFlow5CH2.Size = New System.Drawing.Size(73, 19)
        Me.txbFlow5CH2.TabIndex = 30
        Me.txbFlow5CH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(13, 55)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(29, 12)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "DAC"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(464, 12)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(25, 12)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "No6"
        '
        'txbDac1CH2
        '
        Me.txbDac1CH2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbDac1CH2.Location = New System.Drawing.Point(44, 52)
        Me.txbDac1CH2.MaxLength = 3
        Me.txbDac1CH2.Name = "txbDac1CH2"
        Me.txbDac1CH2.Size = New System.Drawing.Size(73, 19)
        Me.txbDac1CH2.TabIndex = 23
        Me.txbDac1CH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(384, 12)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(25, 12)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "No5"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(13, 30)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 12)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Flow"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(305, 12)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(25, 12)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "No4"
        '
        'txbDac2CH2
        '
        Me.txbDac2CH2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbDac2CH2.Location = New System.Drawing.Point(123, 52)
        Me.txbDac2CH2.MaxLength = 3
        Me.txbDac2CH2.Name = "txbDac2CH2"
        Me.txbDac2CH2.Size = New System.Drawing.Size(73, 19)
        Me.txbDac2CH2.TabIndex = 25
        Me.txbDac2CH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(226, 12)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(25, 12)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "No3"
        '
        'txbDac3CH2
        '
        Me.txbDac3CH2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbDac3CH2.Location = New System.Drawing.Point(202, 52)
        Me.txbDac3CH2.MaxLength = 3
        Me.txbDac3CH2.Name = "txbDac3CH2"
        Me.txbDac3CH2.Size = New System.Drawing.Size(73, 19)
        Me.txbDac3CH2.TabIndex = 27
        Me.txbDac3CH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(147, 12)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(25, 12)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "No2"
        '
        'txbFlow6CH2
        '
        Me.txbFlow6CH2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbFlow6CH2.Location = New System.Drawing.Point(440, 27)
        Me.txbFlow6CH2.MaxLength = 3
        Me.txbFlow6CH2.Name = "txbFlow6CH2"
        Me.txbFlow6CH2.Size = New System.Drawing.Size(73, 19)
        Me.txbFlow6CH2.TabIndex = 32
        Me.txbFlow6CH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(68, 12)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(25, 12)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "No1"
        '
        'txbDac4CH2
        '
        Me.txbDac4CH2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbDac4CH2.Location = New System.Drawing.Point(281, 52)
        Me.txbDac4CH2.MaxLength = 3
        Me.txbDac4CH2.Name = "txbDac4CH2"
        Me.txbDac4CH2.Size = New System.Drawing.Size(73, 19)
        Me.txbDac4CH2.TabIndex = 29
        Me.txbDac4CH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txbDac5CH2
        '
        Me.txbDac5CH2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbDac5CH2.Location = New System.Drawing.Point(360, 52)
        Me.txbDac5CH2.MaxLength = 3
        Me.txbDac5CH2.Name = "txbDac5CH2"
        Me.txbDac5CH2.Size = New System.Drawing.Size(73, 19)
        Me.txbDac5CH2.TabIndex = 31
        Me.txbDac5CH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txbFlow4CH2
        '
        Me.txbFlow4CH2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbFlow4CH2.Location = New System.Drawing.Point(281, 27)
        Me.txbFlow4CH2.MaxLength = 3
        Me.txbFlow4CH2.Name = "txbFlow4CH2"
        Me.txbFlow4CH2.Size = New System.Drawing.Size(73, 19)
        Me.txbFlow4CH2.TabIndex = 28
        Me.txbFlow4CH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txbDac6CH2
        '
        Me.txbDac6CH2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbDac6CH2.Location = New System.Drawing.Point(440, 52)
        Me.txbDac6CH2.MaxLength = 3
        Me.txbDac6CH2.Name = "txbDac6CH2"
        Me.txbDac6CH2.Size = New System.Drawing.Size(73, 19)
        Me.txbDac6CH2.TabIndex = 33
        Me.txbDac6CH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txbFlow3CH2
        '
        Me.txbFlow3CH2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbFlow3CH2.Location = New System.Drawing.Point(202, 27)
        Me.txbFlow3CH2.MaxLength = 3
        Me.txbFlow3CH2.Name = "txbFlow3CH2"
        Me.txbFlow3CH2.Size = New System.Drawing.Size(73, 19)
        Me.txbFlow3CH2.TabIndex = 26
        Me.txbFlow3CH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txbFlow1CH2
        '
        Me.txbFlow1CH2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbFlow1CH2.Location = New System.Drawing.Point(44, 27)
        Me.txbFlow1CH2.MaxLength = 3
        Me.txbFlow1CH2.Name = "txbFlow1CH2"
        Me.txbFlow1CH2.Size = New System.Drawing.Size(73, 19)
        Me.txbFlow1CH2.TabIndex = 22
        Me.txbFlow1CH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txbFlow2CH2
        '
        Me.txbFlow2CH2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbFlow2CH2.Location = New System.Drawing.Point(123, 27)
        Me.txbFlow2CH2.MaxLength = 3
        Me.txbFlow2CH2.Name = "txbFlow2CH2"
        Me.txbFlow2CH2.Size = New System.Drawing.Size(73, 19)
        Me.txbFlow2CH2.TabIndex = 24
        Me.txbFlow2CH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.txbFlow2CH1)
        Me.GroupBox8.Controls.Add(Me.Label4)
        Me.GroupBox8.Controls.Add(Me.Label25)
        Me.GroupBox8.Controls.Add(Me.Label24)
        Me.GroupBox8.Controls.Add(Me.Label23)
        Me.GroupBox8.Controls.Add(Me.Label22)
        Me.GroupBox8.Controls.Add(Me.Label21)
        Me.GroupBox8.Controls.Add(Me.Label17)
        Me.GroupBox8.Controls.Add(Me.Label2)
        Me.GroupBox8.Controls.Add(Me.txbDac1CH1)
        Me.GroupBox8.Controls.Add(Me.txbDac2CH1)
        Me.GroupBox8.Controls.Add(Me.txbDac3CH1)
        Me.GroupBox8.Controls.Add(Me.txbFlow6CH1)
        Me.GroupBox8.Controls.Add(Me.txbDac4CH1)
        Me.GroupBox8.Controls.Add(Me.txbDac5CH1)
        Me.GroupBox8.Controls.Add(Me.txbFlow5CH1)
        Me.GroupBox8.Controls.Add(Me.txbDac6CH1)
        Me.GroupBox8.Controls.Add(Me.txbFlow1CH1)
        Me.GroupBox8.Controls.Add(Me.txbFlow4CH1)
        Me.GroupBox8.Controls.Add(Me.txbFlow3CH1)
        Me.GroupBox8.Location = New System.Drawing.Point(16, 110)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(525, 85)
        Me.GroupBox8.TabIndex = 100
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "DAC CH1"
        '
        'txbFlow2CH1
        '
        Me.txbFlow2CH1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbFlow2CH1.Location = New System.Drawing.Point(123, 30)
        Me.txbFlow2CH1.MaxLength = 3
        Me.txbFlow2CH1.Name = "txbFlow2CH1"
        Me.txbFlow2CH1.Size = New System.Drawing.Size(73, 19)
        Me.txbFlow2CH1.TabIndex = 12
        Me.txbFlow2CH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "DAC"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(464, 15)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(25, 12)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "No6"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(384, 15)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(25, 12)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "No5"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(305, 15)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(25, 12)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "No4"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(226, 15)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(25, 12)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "No3"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(147, 15)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(25, 12)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "No2"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(68, 15)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(25, 12)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "No1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Flow"
        '
        'txbDac1CH1
        '
        Me.txbDac1CH1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbDac1CH1.Location = New System.Drawing.Point(44, 55)
        Me.txbDac1CH1.MaxLength = 3
        Me.txbDac1CH1.Name = "txbDac1CH1"
        Me.txbDac1CH1.Size = New System.Drawing.Size(73, 19)
        Me.txbDac1CH1.TabIndex = 11
        Me.txbDac1CH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txbDac2CH1
        '
        Me.txbDac2CH1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbDac2CH1.Location = New System.Drawing.Point(123, 55)
        Me.txbDac2CH1.MaxLength = 3
        Me.txbDac2CH1.Name = "txbDac2CH1"
        Me.txbDac2CH1.Size = New System.Drawing.Size(73, 19)
        Me.txbDac2CH1.TabIndex = 13
        Me.txbDac2CH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txbDac3CH1
        '
        Me.txbDac3CH1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbDac3CH1.Location = New System.Drawing.Point(202, 55)
        Me.txbDac3CH1.MaxLength = 3
        Me.txbDac3CH1.Name = "txbDac3CH1"
        Me.txbDac3CH1.Size = New System.Drawing.Size(73, 19)
        Me.txbDac3CH1.TabIndex = 15
        Me.txbDac3CH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txbFlow6CH1
        '
        Me.txbFlow6CH1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbFlow6CH1.Location = New System.Drawing.Point(440, 30)
        Me.txbFlow6CH1.MaxLength = 3
        Me.txbFlow6CH1.Name = "txbFlow6CH1"
        Me.txbFlow6CH1.Size = New System.Drawing.Size(73, 19)
        Me.txbFlow6CH1.TabIndex = 20
        Me.txbFlow6CH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txbDac4CH1
        '
        Me.txbDac4CH1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbDac4CH1.Location = New System.Drawing.Point(281, 55)
        Me.txbDac4CH1.MaxLength = 3
        Me.txbDac4CH1.Name = "txbDac4CH1"
        Me.txbDac4CH1.Size = New System.Drawing.Size(73, 19)
        Me.txbDac4CH1.TabIndex = 17
        Me.txbDac4CH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txbDac5CH1
        '
        Me.txbDac5CH1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbDac5CH1.Location = New System.Drawing.Point(360, 55)
        Me.txbDac5CH1.MaxLength = 3
        Me.txbDac5CH1.Name = "txbDac5CH1"
        Me.txbDac5CH1.Size = New System.Drawing.Size(73, 19)
        Me.txbDac5CH1.TabIndex = 19
        Me.txbDac5CH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txbFlow5CH1
        '
        Me.txbFlow5CH1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbFlow5CH1.Location = New System.Drawing.Point(360, 30)
        Me.txbFlow5CH1.MaxLength = 3
        Me.txbFlow5CH1.Name = "txbFlow5CH1"
        Me.txbFlow5CH1.Size = New System.Drawing.Size(73, 19)
        Me.txbFlow5CH1.TabIndex = 18
        Me.txbFlow5CH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txbDac6CH1
        '
        Me.txbDac6CH1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbDac6CH1.Location = New System.Drawing.Point(440, 55)
        Me.txbDac6CH1.MaxLength = 3
        Me.txbDac6CH1.Name = "txbDac6CH1"
        Me.txbDac6CH1.Size = New System.Drawing.Size(73, 19)
        Me.txbDac6CH1.TabIndex = 21
        Me.txbDac6CH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txbFlow1CH1
        '
        Me.txbFlow1CH1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbFlow1CH1.Location = New System.Drawing.Point(44, 30)
        Me.txbFlow1CH1.MaxLength = 3
        Me.txbFlow1CH1.Name = "txbFlow1CH1"
        Me.txbFlow1CH1.Size = New System.Drawing.Size(73, 19)
        Me.txbFlow1CH1.TabIndex = 10
        Me.txbFlow1CH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txbFlow4CH1
        '
        Me.txbFlow4CH1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbFlow4CH1.Location = New System.Drawing.Point(281, 30)
        Me.txbFlow4CH1.MaxLength = 3
        Me.txbFlow4CH1.Name = "txbFlow4CH1"
        Me.txbFlow4CH1.Size = New System.Drawing.Size(73, 19)
        Me.txbFlow4CH1.TabIndex = 16
        Me.txbFlow4CH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txbFlow3CH1
        '
        Me.txbFlow3CH1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbFlow3CH1.Location = New System.Drawing.Point(202, 30)
        Me.txbFlow3CH1.MaxLength = 3
        Me.txbFlow3CH1.Name = "txbFlow3CH1"
        Me.txbFlow3CH1.Size = New System.Drawing.Size(73, 19)
        Me.txbFlow3CH1.TabIndex = 14
        Me.txbFlow3CH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label11)
        Me.GroupBox7.Controls.Add(Me.Label20)
        Me.GroupBox7.Controls.Add(Me.txbValueCH1)
        Me.GroupBox7.Controls.Add(Me.txbValueCH2)
        Me.GroupBox7.Location = New System.Drawing.Point(16, 18)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(165, 86)
        Me.GroupBox7.TabIndex = 100
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "補正係数"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(11, 57)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(27, 12)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "CH2"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(11, 32)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(27, 12)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "CH1"
        '
        'txbValueCH2
        '
        Me.txbValueCH2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbValueCH2.Location = New System.Drawing.Point(44, 54)
        Me.txbValueCH2.MaxLength = 3
        Me.txbValueCH2.Name = "txbValueCH2"
        Me.txbValueCH2.Size = New System.Drawing.Size(100, 19)
        Me.txbValueCH2.TabIndex = 5
        Me.txbValueCH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.txbOffsetCH1)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.txbOffsetCH2)
        Me.GroupBox6.Location = New System.Drawing.Point(197, 18)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(165, 86)
        Me.GroupBox6.TabIndex = 100
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "オフセット電圧"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(11, 57)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(27, 12)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "CH2"
        '
        'txbOffsetCH1
        '
        Me.txbOffsetCH1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbOffsetCH1.Location = New System.Drawing.Point(40, 29)
        Me.txbOffsetCH1.MaxLength = 3
        Me.txbOffsetCH1.Name = "txbOffsetCH1"
        Me.txbOffsetCH1.Size = New System.Drawing.Size(104, 19)
        Me.txbOffsetCH1.TabIndex = 6
        Me.txbOffsetCH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(11, 32)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(27, 12)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "CH1"
        '
        'txbOffsetCH2
        '
        Me.txbOffsetCH2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbOffsetCH2.Location = New System.Drawing.Point(40, 54)
        Me.txbOffsetCH2.MaxLength = 3
        Me.txbOffsetCH2.Name = "txbOffsetCH2"
        Me.txbOffsetCH2.Size = New System.Drawing.Size(104, 19)
        Me.txbOffsetCH2.TabIndex = 7
        Me.txbOffsetCH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.txbGainCH2)
        Me.GroupBox3.Controls.Add(Me.txbGainCH1)
        Me.GroupBox3.Location = New System.Drawing.Point(378, 18)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(165, 86)
        Me.GroupBox3.TabIndex = 100
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "ゲイン"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(11, 57)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(27, 12)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "CH2"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(11, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(27, 12)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "CH1"
        '
        'txbGainCH2
        '
        Me.txbGainCH2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbGainCH2.Location = New System.Drawing.Point(44, 54)
        Me.txbGainCH2.MaxLength = 3
        Me.txbGainCH2.Name = "txbGainCH2"
        Me.txbGainCH2.Size = New System.Drawing.Size(100, 19)
        Me.txbGainCH2.TabIndex = 9
        Me.txbGainCH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txbGainCH1
        '
        Me.txbGainCH1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbGainCH1.Location = New System.Drawing.Point(44, 29)
        Me.txbGainCH1.MaxLength = 3
        Me.txbGainCH1.Name = "txbGainCH1"
        Me.txbGainCH1.Size = New System.Drawing.Size(100, 19)
        Me.txbGainCH1.TabIndex = 8
        Me.txbGainCH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnMechSet
        '
        Me.btnMechSet.Location = New System.Drawing.Point(467, 298)
        Me.btnMechSet.Name = "btnMechSet"
        Me.btnMechSet.Size = New System.Drawing.Size(75, 23)
        Me.btnMechSet.TabIndex = 34
        Me.btnMechSet.Text = "設定"
        Me.btnMechSet.UseVisualStyleBackColor = True
        '
        'btnMachSetGet
        '
        Me.btnMachSetGet.Location = New System.Drawing.Point(371, 298)
        Me.btnMachSetGet.Name = "btnMachSetGet"
        Me.btnMachSetGet.Size = New System.Drawing.Size(75, 23)
        Me.btnMachSetGet.TabIndex = 3
        Me.btnMachSetGet.Text = "取得"
        Me.btnMachSetGet.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lbDevName)
        Me.GroupBox2.Controls.Add(Me.lbVersion)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 17)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(167, 76)
        Me.GroupBox2.TabIndex = 100
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Product"
        '
        'lbStatus
        '
        Me.lbStatus.AutoSize = True
        Me.lbStatus.Location = New System.Drawing.Point(708, 68)
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.Size = New System.Drawing.Size(57, 12)
        Me.lbStatus.TabIndex = 0
        Me.lbStatus.Text = "計測モード"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(659, 62)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 12)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "モード"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.txbVoltCH2)
        Me.GroupBox4.Controls.Add(Me.txbVoltCH1)
        Me.GroupBox4.Controls.Add(Me.btnVoltSet)
        Me.GroupBox4.Location = New System.Drawing.Point(14, 540)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(550, 48)
        Me.GroupBox4.TabIndex = 100
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "電圧指定"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(280, 19)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(27, 12)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "CH2"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(141, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(27, 12)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "CH1"
        '
        'txbVoltCH2
        '
        Me.txbVoltCH2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbVoltCH2.Location = New System.Drawing.Point(313, 16)
        Me.txbVoltCH2.MaxLength = 3
        Me.txbVoltCH2.Name = "txbVoltCH2"
        Me.txbVoltCH2.Size = New System.Drawing.Size(100, 19)
        Me.txbVoltCH2.TabIndex = 36
        Me.txbVoltCH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txbVoltCH1
        '
        Me.txbVoltCH1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbVoltCH1.Location = New System.Drawing.Point(174, 13)
        Me.txbVoltCH1.MaxLength = 3
        Me.txbVoltCH1.Name = "txbVoltCH1"
        Me.txbVoltCH1.Size = New System.Drawing.Size(100, 19)
        Me.txbVoltCH1.TabIndex = 35
        Me.txbVoltCH1.Tag = ""
        Me.txbVoltCH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnVoltSet
        '
        Me.btnVoltSet.Location = New System.Drawing.Point(453, 11)
        Me.btnVoltSet.Name = "btnVoltSet"
        Me.btnVoltSet.Size = New System.Drawing.Size(75, 23)
        Me.btnVoltSet.TabIndex = 37
        Me.btnVoltSet.Text = "設定"
        Me.btnVoltSet.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.GroupBox12)
        Me.GroupBox5.Controls.Add(Me.GroupBox11)
        Me.GroupBox5.Location = New System.Drawing.Point(14, 594)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(548, 128)
        Me.GroupBox5.TabIndex = 100
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "アナログ"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.txbOffset)
        Me.GroupBox12.Controls.Add(Me.btnCorrect)
        Me.GroupBox12.Controls.Add(Me.Label36)
        Me.GroupBox12.Controls.Add(Me.txbSection)
        Me.GroupBox12.Controls.Add(Me.Label35)
        Me.GroupBox12.Controls.Add(Me.txbCoeff)
        Me.GroupBox12.Controls.Add(Me.Label34)
        Me.GroupBox12.Location = New System.Drawing.Point(19, 70)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(518, 50)
        Me.GroupBox12.TabIndex = 43
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "出力補正"
        '
        'txbOffset
        '
        Me.txbOffset.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbOffset.Location = New System.Drawing.Point(318, 18)
        Me.txbOffset.MaxLength = 4
        Me.txbOffset.Name = "txbOffset"
        Me.txbOffset.Size = New System.Drawing.Size(76, 19)
        Me.txbOffset.TabIndex = 38
        Me.txbOffset.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnCorrect
        '
        Me.btnCorrect.Location = New System.Drawing.Point(434, 16)
        Me.btnCorrect.Name = "btnCorrect"
        Me.btnCorrect.Size = New System.Drawing.Size(75, 23)
        Me.btnCorrect.TabIndex = 40
        Me.btnCorrect.Text = "設定"
        Me.btnCorrect.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(272, 21)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(47, 12)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "オフセット"
        '
        'txbSection
        '
        Me.txbSection.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbSection.Location = New System.Drawing.Point(175, 18)
        Me.txbSection.MaxLength = 4
        Me.txbSection.Name = "txbSection"
        Me.txbSection.Size = New System.Drawing.Size(78, 19)
        Me.txbSection.TabIndex = 38
        Me.txbSection.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(142, 21)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(29, 12)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "切片"
        '
        'txbCoeff
        '
        Me.txbCoeff.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbCoeff.Location = New System.Drawing.Point(38, 18)
        Me.txbCoeff.MaxLength = 4
        Me.txbCoeff.Name = "txbCoeff"
        Me.txbCoeff.Size = New System.Drawing.Size(83, 19)
        Me.txbCoeff.TabIndex = 38
        Me.txbCoeff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(15, 21)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(26, 12)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "傾き"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.chbAnalogSW)
        Me.GroupBox11.Controls.Add(Me.btnAnalogSet)
        Me.GroupBox11.Controls.Add(Me.Label14)
        Me.GroupBox11.Controls.Add(Me.Label15)
        Me.GroupBox11.Controls.Add(Me.txbAnalogCH2)
        Me.GroupBox11.Controls.Add(Me.txbAnalogCH1)
        Me.GroupBox11.Location = New System.Drawing.Point(19, 18)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(519, 46)
        Me.GroupBox11.TabIndex = 42
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "出力"
        '
        'chbAnalogSW
        '
        Me.chbAnalogSW.AutoSize = True
        Me.chbAnalogSW.Location = New System.Drawing.Point(28, 17)
        Me.chbAnalogSW.Name = "chbAnalogSW"
        Me.chbAnalogSW.Size = New System.Drawing.Size(72, 16)
        Me.chbAnalogSW.TabIndex = 41
        Me.chbAnalogSW.Text = "補正無効"
        Me.chbAnalogSW.UseVisualStyleBackColor = True
        '
        'btnAnalogSet
        '
        Me.btnAnalogSet.Location = New System.Drawing.Point(432, 13)
        Me.btnAnalogSet.Name = "btnAnalogSet"
        Me.btnAnalogSet.Size = New System.Drawing.Size(75, 23)
        Me.btnAnalogSet.TabIndex = 40
        Me.btnAnalogSet.Text = "設定"
        Me.btnAnalogSet.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(261, 18)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(27, 12)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "CH2"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(120, 18)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(27, 12)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "CH1"
        '
        'txbAnalogCH2
        '
        Me.txbAnalogCH2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbAnalogCH2.Location = New System.Drawing.Point(294, 15)
        Me.txbAnalogCH2.MaxLength = 4
        Me.txbAnalogCH2.Name = "txbAnalogCH2"
        Me.txbAnalogCH2.Size = New System.Drawing.Size(100, 19)
        Me.txbAnalogCH2.TabIndex = 39
        Me.txbAnalogCH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txbAnalogCH1
        '
        Me.txbAnalogCH1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txbAnalogCH1.Location = New System.Drawing.Point(153, 15)
        Me.txbAnalogCH1.MaxLength = 4
        Me.txbAnalogCH1.Name = "txbAnalogCH1"
        Me.txbAnalogCH1.Size = New System.Drawing.Size(100, 19)
        Me.txbAnalogCH1.TabIndex = 38
        Me.txbAnalogCH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Timer1
        '
        Me.Timer1.Interval = 200
        '
        'Timer2
        '
        Me.Timer2.Interval = 200
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.dtpHm)
        Me.GroupBox10.Controls.Add(Me.dtpYmd)
        Me.GroupBox10.Controls.Add(Me.btnTimeget)
        Me.GroupBox10.Controls.Add(Me.btnTimeset)
        Me.GroupBox10.Location = New System.Drawing.Point(16, 102)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(440, 48)
        Me.GroupBox10.TabIndex = 101
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Clock"
        '
        'dtpHm
        '
        Me.dtpHm.CustomFormat = "HH:mm"
        Me.dtpHm.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpHm.Location = New System.Drawing.Point(146, 16)
        Me.dtpHm.Name = "dtpHm"
        Me.dtpHm.ShowUpDown = True
        Me.dtpHm.Size = New System.Drawing.Size(92, 19)
        Me.dtpHm.TabIndex = 1
        '
        'dtpYmd
        '
        Me.dtpYmd.CustomFormat = ""
        Me.dtpYmd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpYmd.Location = New System.Drawing.Point(17, 16)
        Me.dtpYmd.Name = "dtpYmd"
        Me.dtpYmd.Size = New System.Drawing.Size(112, 19)
        Me.dtpYmd.TabIndex = 0
        '
        'btnTimeget
        '
        Me.btnTimeget.Location = New System.Drawing.Point(348, 16)
        Me.btnTimeget.Name = "btnTimeget"
        Me.btnTimeget.Size = New System.Drawing.Size(75, 23)
        Me.btnTimeget.TabIndex = 40
        Me.btnTimeget.Text = "Check"
        Me.btnTimeget.UseVisualStyleBackColor = True
        '
        'btnTimeset
        '
        Me.btnTimeset.Location = New System.Drawing.Point(261, 16)
        Me.btnTimeset.Name = "btnTimeset"
        Me.btnTimeset.Size = New System.Drawing.Size(75, 23)
        Me.btnTimeset.TabIndex = 40
        Me.btnTimeset.Text = "Setting"
        Me.btnTimeset.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(726, 159)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(29, 12)
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "時刻"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(736, 118)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(29, 12)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "日付"
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(473, 194)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.lbStatus)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbUseTime)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.btEnd)
        Me.Controls.Add(Me.btConnect)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btDisConn)
        Me.Controls.Add(Me.cmbCom)
        Me.Controls.Add(Me.Label7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MainForm"
        Me.Text = "clock settings"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbCom As System.Windows.Forms.ComboBox
    Friend WithEvents lbDevName As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbVersion As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbUseTime As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btDisConn As System.Windows.Forms.Button
    Friend WithEvents btConnect As System.Windows.Forms.Button
    Friend WithEvents btEnd As System.Windows.Forms.Button
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents txbValueCH1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txbGainCH2 As System.Windows.Forms.TextBox
    Friend WithEvents txbGainCH1 As System.Windows.Forms.TextBox
    Friend WithEvents txbOffsetCH1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txbVoltCH2 As System.Windows.Forms.TextBox
    Friend WithEvents txbVoltCH1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txbAnalogCH2 As System.Windows.Forms.TextBox
    Friend WithEvents txbAnalogCH1 As System.Windows.Forms.TextBox
    Friend WithEvents btnMechSet As System.Windows.Forms.Button
    Friend WithEvents btnMachSetGet As System.Windows.Forms.Button
    Friend WithEvents btnVoltSet As System.Windows.Forms.Button
    Friend WithEvents btnAnalogSet As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txbValueCH2 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txbOffsetCH2 As System.Windows.Forms.TextBox
    Friend WithEvents lbStatus As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents txbFlow5CH2 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txbDac1CH2 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txbDac2CH2 As System.Windows.Forms.TextBox
    Friend WithEvents txbDac3CH2 As System.Windows.Forms.TextBox
    Friend WithEvents txbFlow6CH2 As System.Windows.Forms.TextBox
    Friend WithEvents txbDac4CH2 As System.Windows.Forms.TextBox
    Friend WithEvents txbDac5CH2 As System.Windows.Forms.TextBox
    Friend WithEvents txbFlow4CH2 As System.Windows.Forms.TextBox
    Friend WithEvents txbDac6CH2 As System.Windows.Forms.TextBox
    Friend WithEvents txbFlow3CH2 As System.Windows.Forms.TextBox
    Friend WithEvents txbFlow1CH2 As System.Windows.Forms.TextBox
    Friend WithEvents txbFlow2CH2 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents txbFlow2CH1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txbDac1CH1 As System.Windows.Forms.TextBox
    Friend WithEvents txbDac2CH1 As System.Windows.Forms.TextBox
    Friend WithEvents txbDac3CH1 As System.Windows.Forms.TextBox
    Friend WithEvents txbFlow6CH1 As System.Windows.Forms.TextBox
    Friend WithEvents txbDac4CH1 As System.Windows.Forms.TextBox
    Friend WithEvents txbDac5CH1 As System.Windows.Forms.TextBox
    Friend WithEvents txbFlow5CH1 As System.Windows.Forms.TextBox
    Friend WithEvents txbDac6CH1 As System.Windows.Forms.TextBox
    Friend WithEvents txbFlow1CH1 As System.Windows.Forms.TextBox
    Friend WithEvents txbFlow4CH1 As System.Windows.Forms.TextBox
    Friend WithEvents txbFlow3CH1 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpYmd As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpHm As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents btnTimeget As System.Windows.Forms.Button
    Friend WithEvents btnTimeset As System.Windows.Forms.Button
    Friend WithEvents chbAnalogSW As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents txbOffset As System.Windows.Forms.TextBox
    Friend WithEvents btnCorrect As System.Windows.Forms.Button
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txbSection As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txbCoeff As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
End Class
