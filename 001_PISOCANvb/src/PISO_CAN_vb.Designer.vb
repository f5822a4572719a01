<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PISO_CAN_vb
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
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

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.btActiveEngine = New System.Windows.Forms.Button()
        Me.btHideEngine = New System.Windows.Forms.Button()
        Me.btCloseEngine = New System.Windows.Forms.Button()
        Me.btResetEngine = New System.Windows.Forms.Button()
        Me.btGetModule = New System.Windows.Forms.Button()
        Me.btShowEngine = New System.Windows.Forms.Button()
        Me.dgvModuleView = New System.Windows.Forms.DataGridView()
        Me.panel2 = New System.Windows.Forms.Panel()
        Me.tbID = New System.Windows.Forms.TextBox()
        Me.btReceive = New System.Windows.Forms.Button()
        Me.btSend = New System.Windows.Forms.Button()
        Me.tbD7 = New System.Windows.Forms.TextBox()
        Me.tbD6 = New System.Windows.Forms.TextBox()
        Me.label19 = New System.Windows.Forms.Label()
        Me.label20 = New System.Windows.Forms.Label()
        Me.tbD5 = New System.Windows.Forms.TextBox()
        Me.tbD4 = New System.Windows.Forms.TextBox()
        Me.label21 = New System.Windows.Forms.Label()
        Me.label22 = New System.Windows.Forms.Label()
        Me.tbD3 = New System.Windows.Forms.TextBox()
        Me.tbD2 = New System.Windows.Forms.TextBox()
        Me.label17 = New System.Windows.Forms.Label()
        Me.label18 = New System.Windows.Forms.Label()
        Me.tbD1 = New System.Windows.Forms.TextBox()
        Me.tbD0 = New System.Windows.Forms.TextBox()
        Me.label16 = New System.Windows.Forms.Label()
        Me.label15 = New System.Windows.Forms.Label()
        Me.cbDlen = New System.Windows.Forms.ComboBox()
        Me.label14 = New System.Windows.Forms.Label()
        Me.cbRTR = New System.Windows.Forms.ComboBox()
        Me.label13 = New System.Windows.Forms.Label()
        Me.label12 = New System.Windows.Forms.Label()
        Me.cbMode = New System.Windows.Forms.ComboBox()
        Me.label11 = New System.Windows.Forms.Label()
        Me.groupBox1 = New System.Windows.Forms.GroupBox()
        Me.tbACM3 = New System.Windows.Forms.TextBox()
        Me.label10 = New System.Windows.Forms.Label()
        Me.tbACM2 = New System.Windows.Forms.TextBox()
        Me.label9 = New System.Windows.Forms.Label()
        Me.tbACM1 = New System.Windows.Forms.TextBox()
        Me.label8 = New System.Windows.Forms.Label()
        Me.tbACM0 = New System.Windows.Forms.TextBox()
        Me.label7 = New System.Windows.Forms.Label()
        Me.tbACC3 = New System.Windows.Forms.TextBox()
        Me.label6 = New System.Windows.Forms.Label()
        Me.tbACC2 = New System.Windows.Forms.TextBox()
        Me.label5 = New System.Windows.Forms.Label()
        Me.tbACC1 = New System.Windows.Forms.TextBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.tbACC0 = New System.Windows.Forms.TextBox()
        Me.label3 = New System.Windows.Forms.Label()
        Me.btCloseCAN = New System.Windows.Forms.Button()
        Me.btOpenCAN = New System.Windows.Forms.Button()
        Me.cbBaudRate = New System.Windows.Forms.ComboBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.cbVxCANPort = New System.Windows.Forms.ComboBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.dgvReceiveView = New System.Windows.Forms.DataGridView()
        Me.btCloseForm = New System.Windows.Forms.Button()
        Me.tbRxMsgCount = New System.Windows.Forms.TextBox()
        Me.btRxMsgCount = New System.Windows.Forms.Button()
        Me.panel1.SuspendLayout()
        CType(Me.dgvModuleView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel2.SuspendLayout()
        Me.groupBox1.SuspendLayout()
        CType(Me.dgvReceiveView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panel1
        '
        Me.panel1.Controls.Add(Me.btActiveEngine)
        Me.panel1.Controls.Add(Me.btHideEngine)
        Me.panel1.Controls.Add(Me.btCloseEngine)
        Me.panel1.Controls.Add(Me.btResetEngine)
        Me.panel1.Controls.Add(Me.btGetModule)
        Me.panel1.Controls.Add(Me.btShowEngine)
        Me.panel1.Location = New System.Drawing.Point(12, 168)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(663, 29)
        Me.panel1.TabIndex = 7
        '
        'btActiveEngine
        '
        Me.btActiveEngine.Location = New System.Drawing.Point(3, 3)
        Me.btActiveEngine.Name = "btActiveEngine"
        Me.btActiveEngine.Size = New System.Drawing.Size(80, 23)
        Me.btActiveEngine.TabIndex = 0
        Me.btActiveEngine.Text = "Active Engine"
        Me.btActiveEngine.UseVisualStyleBackColor = True
        '
        'btHideEngine
        '
        Me.btHideEngine.Location = New System.Drawing.Point(585, 3)
        Me.btHideEngine.Name = "btHideEngine"
        Me.btHideEngine.Size = New System.Drawing.Size(75, 23)
        Me.btHideEngine.TabIndex = 5
        Me.btHideEngine.Text = "Hide Engine"
        Me.btHideEngine.UseVisualStyleBackColor = True
        '
        'btCloseEngine
        '
        Me.btCloseEngine.Location = New System.Drawing.Point(124, 3)
        Me.btCloseEngine.Name = "btCloseEngine"
        Me.btCloseEngine.Size = New System.Drawing.Size(75, 23)
        Me.btCloseEngine.TabIndex = 1
        Me.btCloseEngine.Text = "Close Engine"
        Me.btCloseEngine.UseVisualStyleBackColor = True
        '
        'btResetEngine
        '
        Me.btResetEngine.Location = New System.Drawing.Point(471, 3)
        Me.btResetEngine.Name = "btResetEngine"
        Me.btResetEngine.Size = New System.Drawing.Size(75, 23)
        Me.btResetEngine.TabIndex = 4
        Me.btResetEngine.Text = "Reset Engine"
        Me.btResetEngine.UseVisualStyleBackColor = True
        '
        'btGetModule
        '
        Me.btGetModule.Location = New System.Drawing.Point(240, 3)
        Me.btGetModule.Name = "btGetModule"
        Me.btGetModule.Size = New System.Drawing.Size(75, 23)
        Me.btGetModule.TabIndex = 2
        Me.btGetModule.Text = "Get Module"
        Me.btGetModule.UseVisualStyleBackColor = True
        '
        'btShowEngine
        '
        Me.btShowEngine.Location = New System.Drawing.Point(350, 3)
        Me.btShowEngine.Name = "btShowEngine"
        Me.btShowEngine.Size = New System.Drawing.Size(75, 23)
        Me.btShowEngine.TabIndex = 3
        Me.btShowEngine.Text = "Show Engine"
        Me.btShowEngine.UseVisualStyleBackColor = True
        '
        'dgvModuleView
        '
        Me.dgvModuleView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvModuleView.Location = New System.Drawing.Point(12, 12)
        Me.dgvModuleView.Name = "dgvModuleView"
        Me.dgvModuleView.RowTemplate.Height = 24
        Me.dgvModuleView.Size = New System.Drawing.Size(672, 150)
        Me.dgvModuleView.TabIndex = 8
        '
        'panel2
        '
        Me.panel2.Controls.Add(Me.tbID)
        Me.panel2.Controls.Add(Me.btReceive)
        Me.panel2.Controls.Add(Me.btSend)
        Me.panel2.Controls.Add(Me.tbD7)
        Me.panel2.Controls.Add(Me.tbD6)
        Me.panel2.Controls.Add(Me.label19)
        Me.panel2.Controls.Add(Me.label20)
        Me.panel2.Controls.Add(Me.tbD5)
        Me.panel2.Controls.Add(Me.tbD4)
        Me.panel2.Controls.Add(Me.label21)
        Me.panel2.Controls.Add(Me.label22)
        Me.panel2.Controls.Add(Me.tbD3)
        Me.panel2.Controls.Add(Me.tbD2)
        Me.panel2.Controls.Add(Me.label17)
        Me.panel2.Controls.Add(Me.label18)
        Me.panel2.Controls.Add(Me.tbD1)
        Me.panel2.Controls.Add(Me.tbD0)
        Me.panel2.Controls.Add(Me.label16)
        Me.panel2.Controls.Add(Me.label15)
        Me.panel2.Controls.Add(Me.cbDlen)
        Me.panel2.Controls.Add(Me.label14)
        Me.panel2.Controls.Add(Me.cbRTR)
        Me.panel2.Controls.Add(Me.label13)
        Me.panel2.Controls.Add(Me.label12)
        Me.panel2.Controls.Add(Me.cbMode)
        Me.panel2.Controls.Add(Me.label11)
        Me.panel2.Location = New System.Drawing.Point(12, 303)
        Me.panel2.Name = "panel2"
        Me.panel2.Size = New System.Drawing.Size(660, 83)
        Me.panel2.TabIndex = 12
        '
        'tbID
        '
        Me.tbID.Location = New System.Drawing.Point(191, 8)
        Me.tbID.Name = "tbID"
        Me.tbID.Size = New System.Drawing.Size(87, 22)
        Me.tbID.TabIndex = 32
        '
        'btReceive
        '
        Me.btReceive.Location = New System.Drawing.Point(570, 50)
        Me.btReceive.Name = "btReceive"
        Me.btReceive.Size = New System.Drawing.Size(75, 23)
        Me.btReceive.TabIndex = 31
        Me.btReceive.Text = "Receive"
        Me.btReceive.UseVisualStyleBackColor = True
        '
        'btSend
        '
        Me.btSend.Location = New System.Drawing.Point(570, 13)
        Me.btSend.Name = "btSend"
        Me.btSend.Size = New System.Drawing.Size(75, 23)
        Me.btSend.TabIndex = 30
        Me.btSend.Text = "Send"
        Me.btSend.UseVisualStyleBackColor = True
        '
        'tbD7
        '
        Me.tbD7.Location = New System.Drawing.Point(489, 52)
        Me.tbD7.Name = "tbD7"
        Me.tbD7.Size = New System.Drawing.Size(55, 22)
        Me.tbD7.TabIndex = 29
        '
        'tbD6
        '
        Me.tbD6.Location = New System.Drawing.Point(417, 52)
        Me.tbD6.Name = "tbD6"
        Me.tbD6.Size = New System.Drawing.Size(55, 22)
        Me.tbD6.TabIndex = 28
        '
        'label19
        '
        Me.label19.AutoSize = True
        Me.label19.Location = New System.Drawing.Point(501, 37)
        Me.label19.Name = "label19"
        Me.label19.Size = New System.Drawing.Size(33, 12)
        Me.label19.TabIndex = 27
        Me.label19.Text = "D7(h)"
        '
        'label20
        '
        Me.label20.AutoSize = True
        Me.label20.Location = New System.Drawing.Point(429, 37)
        Me.label20.Name = "label20"
        Me.label20.Size = New System.Drawing.Size(33, 12)
        Me.label20.TabIndex = 26
        Me.label20.Text = "D6(h)"
        '
        'tbD5
        '
        Me.tbD5.Location = New System.Drawing.Point(346, 52)
        Me.tbD5.Name = "tbD5"
        Me.tbD5.Size = New System.Drawing.Size(55, 22)
        Me.tbD5.TabIndex = 25
        '
        'tbD4
        '
        Me.tbD4.Location = New System.Drawing.Point(274, 52)
        Me.tbD4.Name = "tbD4"
        Me.tbD4.Size = New System.Drawing.Size(55, 22)
        Me.tbD4.TabIndex = 24
        '
        'label21
        '
        Me.label21.AutoSize = True
        Me.label21.Location = New System.Drawing.Point(358, 37)
        Me.label21.Name = "label21"
        Me.label21.Size = New System.Drawing.Size(33, 12)
        Me.label21.TabIndex = 23
        Me.label21.Text = "D5(h)"
        '
        'label22
        '
        Me.label22.AutoSize = True
        Me.label22.Location = New System.Drawing.Point(286, 37)
        Me.label22.Name = "label22"
        Me.label22.Size = New System.Drawing.Size(33, 12)
        Me.label22.TabIndex = 22
        Me.label22.Text = "D4(h)"
        '
        'tbD3
        '
        Me.tbD3.Location = New System.Drawing.Point(205, 52)
        Me.tbD3.Name = "tbD3"
        Me.tbD3.Size = New System.Drawing.Size(55, 22)
        Me.tbD3.TabIndex = 21
        '
        'tbD2
        '
        Me.tbD2.Location = New System.Drawing.Point(137, 52)
        Me.tbD2.Name = "tbD2"
        Me.tbD2.Size = New System.Drawing.Size(55, 22)
        Me.tbD2.TabIndex = 20
        '
        'label17
        '
        Me.label17.AutoSize = True
        Me.label17.Location = New System.Drawing.Point(217, 37)
        Me.label17.Name = "label17"
        Me.label17.Size = New System.Drawing.Size(33, 12)
        Me.label17.TabIndex = 19
        Me.label17.Text = "D3(h)"
        '
        'label18
        '
        Me.label18.AutoSize = True
        Me.label18.Location = New System.Drawing.Point(149, 37)
        Me.label18.Name = "label18"
        Me.label18.Size = New System.Drawing.Size(33, 12)
        Me.label18.TabIndex = 18
        Me.label18.Text = "D2(h)"
        '
        'tbD1
        '
        Me.tbD1.Location = New System.Drawing.Point(69, 52)
        Me.tbD1.Name = "tbD1"
        Me.tbD1.Size = New System.Drawing.Size(55, 22)
        Me.tbD1.TabIndex = 17
        '
        'tbD0
        '
        Me.tbD0.Location = New System.Drawing.Point(3, 52)
        Me.tbD0.Name = "tbD0"
        Me.tbD0.Size = New System.Drawing.Size(55, 22)
        Me.tbD0.TabIndex = 16
        '
        'label16
        '
        Me.label16.AutoSize = True
        Me.label16.Location = New System.Drawing.Point(81, 37)
        Me.label16.Name = "label16"
        Me.label16.Size = New System.Drawing.Size(33, 12)
        Me.label16.TabIndex = 9
        Me.label16.Text = "D1(h)"
        '
        'label15
        '
        Me.label15.AutoSize = True
        Me.label15.Location = New System.Drawing.Point(15, 37)
        Me.label15.Name = "label15"
        Me.label15.Size = New System.Drawing.Size(33, 12)
        Me.label15.TabIndex = 8
        Me.label15.Text = "D0(h)"
        '
        'cbDlen
        '
        Me.cbDlen.FormattingEnabled = True
        Me.cbDlen.Location = New System.Drawing.Point(462, 11)
        Me.cbDlen.Name = "cbDlen"
        Me.cbDlen.Size = New System.Drawing.Size(81, 20)
        Me.cbDlen.TabIndex = 7
        '
        'label14
        '
        Me.label14.AutoSize = True
        Me.label14.Location = New System.Drawing.Point(434, 18)
        Me.label14.Name = "label14"
        Me.label14.Size = New System.Drawing.Size(27, 12)
        Me.label14.TabIndex = 6
        Me.label14.Text = "Dlen"
        '
        'cbRTR
        '
        Me.cbRTR.FormattingEnabled = True
        Me.cbRTR.Location = New System.Drawing.Point(330, 11)
        Me.cbRTR.Name = "cbRTR"
        Me.cbRTR.Size = New System.Drawing.Size(86, 20)
        Me.cbRTR.TabIndex = 5
        '
        'label13
        '
        Me.label13.AutoSize = True
        Me.label13.Location = New System.Drawing.Point(296, 18)
        Me.label13.Name = "label13"
        Me.label13.Size = New System.Drawing.Size(28, 12)
        Me.label13.TabIndex = 4
        Me.label13.Text = "RTR"
        '
        'label12
        '
        Me.label12.AutoSize = True
        Me.label12.Location = New System.Drawing.Point(140, 18)
        Me.label12.Name = "label12"
        Me.label12.Size = New System.Drawing.Size(44, 12)
        Me.label12.TabIndex = 2
        Me.label12.Text = "ID(Hex)"
        '
        'cbMode
        '
        Me.cbMode.FormattingEnabled = True
        Me.cbMode.Location = New System.Drawing.Point(45, 10)
        Me.cbMode.Name = "cbMode"
        Me.cbMode.Size = New System.Drawing.Size(81, 20)
        Me.cbMode.TabIndex = 1
        '
        'label11
        '
        Me.label11.AutoSize = True
        Me.label11.Location = New System.Drawing.Point(7, 18)
        Me.label11.Name = "label11"
        Me.label11.Size = New System.Drawing.Size(32, 12)
        Me.label11.TabIndex = 0
        Me.label11.Text = "Mode"
        '
        'groupBox1
        '
        Me.groupBox1.Controls.Add(Me.tbACM3)
        Me.groupBox1.Controls.Add(Me.label10)
        Me.groupBox1.Controls.Add(Me.tbACM2)
        Me.groupBox1.Controls.Add(Me.label9)
        Me.groupBox1.Controls.Add(Me.tbACM1)
        Me.groupBox1.Controls.Add(Me.label8)
        Me.groupBox1.Controls.Add(Me.tbACM0)
        Me.groupBox1.Controls.Add(Me.label7)
        Me.groupBox1.Controls.Add(Me.tbACC3)
        Me.groupBox1.Controls.Add(Me.label6)
        Me.groupBox1.Controls.Add(Me.tbACC2)
        Me.groupBox1.Controls.Add(Me.label5)
        Me.groupBox1.Controls.Add(Me.tbACC1)
        Me.groupBox1.Controls.Add(Me.label4)
        Me.groupBox1.Controls.Add(Me.tbACC0)
        Me.groupBox1.Controls.Add(Me.label3)
        Me.groupBox1.Controls.Add(Me.btCloseCAN)
        Me.groupBox1.Controls.Add(Me.btOpenCAN)
        Me.groupBox1.Controls.Add(Me.cbBaudRate)
        Me.groupBox1.Controls.Add(Me.label2)
        Me.groupBox1.Controls.Add(Me.cbVxCANPort)
        Me.groupBox1.Controls.Add(Me.label1)
        Me.groupBox1.Location = New System.Drawing.Point(12, 203)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Size = New System.Drawing.Size(663, 94)
        Me.groupBox1.TabIndex = 11
        Me.groupBox1.TabStop = False
        Me.groupBox1.Text = "Static"
        '
        'tbACM3
        '
        Me.tbACM3.Location = New System.Drawing.Point(570, 67)
        Me.tbACM3.Name = "tbACM3"
        Me.tbACM3.Size = New System.Drawing.Size(60, 22)
        Me.tbACM3.TabIndex = 21
        '
        'label10
        '
        Me.label10.AutoSize = True
        Me.label10.Location = New System.Drawing.Point(529, 76)
        Me.label10.Name = "label10"
        Me.label10.Size = New System.Drawing.Size(37, 12)
        Me.label10.TabIndex = 20
        Me.label10.Text = "ACM3"
        '
        'tbACM2
        '
        Me.tbACM2.Location = New System.Drawing.Point(406, 66)
        Me.tbACM2.Name = "tbACM2"
        Me.tbACM2.Size = New System.Drawing.Size(61, 22)
        Me.tbACM2.TabIndex = 19
        '
        'label9
        '
        Me.label9.AutoSize = True
        Me.label9.Location = New System.Drawing.Point(363, 77)
        Me.label9.Name = "label9"
        Me.label9.Size = New System.Drawing.Size(37, 12)
        Me.label9.TabIndex = 18
        Me.label9.Text = "ACM2"
        '
        'tbACM1
        '
        Me.tbACM1.Location = New System.Drawing.Point(239, 67)
        Me.tbACM1.Name = "tbACM1"
        Me.tbACM1.Size = New System.Drawing.Size(65, 22)
        Me.tbACM1.TabIndex = 17
        '
        'label8
        '
        Me.label8.AutoSize = True
        Me.label8.Location = New System.Drawing.Point(196, 77)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(37, 12)
        Me.label8.TabIndex = 16
        Me.label8.Text = "ACM1"
        '
        'tbACM0
        '
        Me.tbACM0.Location = New System.Drawing.Point(85, 67)
        Me.tbACM0.Name = "tbACM0"
        Me.tbACM0.Size = New System.Drawing.Size(60, 22)
        Me.tbACM0.TabIndex = 15
        '
        'label7
        '
        Me.label7.AutoSize = True
        Me.label7.Location = New System.Drawing.Point(43, 77)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(37, 12)
        Me.label7.TabIndex = 14
        Me.label7.Text = "ACM0"
        '
        'tbACC3
        '
        Me.tbACC3.Location = New System.Drawing.Point(570, 39)
        Me.tbACC3.Name = "tbACC3"
        Me.tbACC3.Size = New System.Drawing.Size(60, 22)
        Me.tbACC3.TabIndex = 13
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.Location = New System.Drawing.Point(529, 49)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(35, 12)
        Me.label6.TabIndex = 12
        Me.label6.Text = "ACC3"
        '
        'tbACC2
        '
        Me.tbACC2.Location = New System.Drawing.Point(406, 39)
        Me.tbACC2.Name = "tbACC2"
        Me.tbACC2.Size = New System.Drawing.Size(61, 22)
        Me.tbACC2.TabIndex = 11
        '
        'label5
        '
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(365, 49)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(35, 12)
        Me.label5.TabIndex = 10
        Me.label5.Text = "ACC2"
        '
        'tbACC1
        '
        Me.tbACC1.Location = New System.Drawing.Point(240, 40)
        Me.tbACC1.Name = "tbACC1"
        Me.tbACC1.Size = New System.Drawing.Size(65, 22)
        Me.tbACC1.TabIndex = 9
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(196, 50)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(35, 12)
        Me.label4.TabIndex = 8
        Me.label4.Text = "ACC1"
        '
        'tbACC0
        '
        Me.tbACC0.Location = New System.Drawing.Point(85, 40)
        Me.tbACC0.Name = "tbACC0"
        Me.tbACC0.Size = New System.Drawing.Size(60, 22)
        Me.tbACC0.TabIndex = 7
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(45, 50)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(35, 12)
        Me.label3.TabIndex = 6
        Me.label3.Text = "ACC0"
        '
        'btCloseCAN
        '
        Me.btCloseCAN.Location = New System.Drawing.Point(557, 12)
        Me.btCloseCAN.Name = "btCloseCAN"
        Me.btCloseCAN.Size = New System.Drawing.Size(75, 23)
        Me.btCloseCAN.TabIndex = 5
        Me.btCloseCAN.Text = "Close CAN"
        Me.btCloseCAN.UseVisualStyleBackColor = True
        '
        'btOpenCAN
        '
        Me.btOpenCAN.Location = New System.Drawing.Point(455, 12)
        Me.btOpenCAN.Name = "btOpenCAN"
        Me.btOpenCAN.Size = New System.Drawing.Size(75, 23)
        Me.btOpenCAN.TabIndex = 4
        Me.btOpenCAN.Text = "Open CAN"
        Me.btOpenCAN.UseVisualStyleBackColor = True
        '
        'cbBaudRate
        '
        Me.cbBaudRate.FormattingEnabled = True
        Me.cbBaudRate.Location = New System.Drawing.Point(309, 14)
        Me.cbBaudRate.Name = "cbBaudRate"
        Me.cbBaudRate.Size = New System.Drawing.Size(98, 20)
        Me.cbBaudRate.TabIndex = 3
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(243, 22)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(54, 12)
        Me.label2.TabIndex = 2
        Me.label2.Text = "Baud Rate"
        '
        'cbVxCANPort
        '
        Me.cbVxCANPort.FormattingEnabled = True
        Me.cbVxCANPort.Location = New System.Drawing.Point(110, 14)
        Me.cbVxCANPort.Name = "cbVxCANPort"
        Me.cbVxCANPort.Size = New System.Drawing.Size(77, 20)
        Me.cbVxCANPort.TabIndex = 1
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(38, 22)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(65, 12)
        Me.label1.TabIndex = 0
        Me.label1.Text = "VxCAN Port"
        '
        'dgvReceiveView
        '
        Me.dgvReceiveView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvReceiveView.Location = New System.Drawing.Point(12, 392)
        Me.dgvReceiveView.Name = "dgvReceiveView"
        Me.dgvReceiveView.RowTemplate.Height = 24
        Me.dgvReceiveView.Size = New System.Drawing.Size(672, 150)
        Me.dgvReceiveView.TabIndex = 13
        '
        'btCloseForm
        '
        Me.btCloseForm.Location = New System.Drawing.Point(600, 551)
        Me.btCloseForm.Name = "btCloseForm"
        Me.btCloseForm.Size = New System.Drawing.Size(75, 23)
        Me.btCloseForm.TabIndex = 17
        Me.btCloseForm.Text = "Close Engine"
        Me.btCloseForm.UseVisualStyleBackColor = True
        '
        'tbRxMsgCount
        '
        Me.tbRxMsgCount.Location = New System.Drawing.Point(93, 551)
        Me.tbRxMsgCount.Name = "tbRxMsgCount"
        Me.tbRxMsgCount.Size = New System.Drawing.Size(39, 22)
        Me.tbRxMsgCount.TabIndex = 16
        '
        'btRxMsgCount
        '
        Me.btRxMsgCount.Location = New System.Drawing.Point(12, 551)
        Me.btRxMsgCount.Name = "btRxMsgCount"
        Me.btRxMsgCount.Size = New System.Drawing.Size(75, 23)
        Me.btRxMsgCount.TabIndex = 15
        Me.btRxMsgCount.Text = "RxMsgCount"
        Me.btRxMsgCount.UseVisualStyleBackColor = True
        '
        'PISO_CAN_vb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(724, 582)
        Me.Controls.Add(Me.btCloseForm)
        Me.Controls.Add(Me.tbRxMsgCount)
        Me.Controls.Add(Me.btRxMsgCount)
        Me.Controls.Add(Me.dgvReceiveView)
        Me.Controls.Add(Me.panel2)
        Me.Controls.Add(Me.groupBox1)
        Me.Controls.Add(Me.dgvModuleView)
        Me.Controls.Add(Me.panel1)
        Me.Name = "PISO_CAN_vb"
        Me.Text = "Demo_vb"
        Me.panel1.ResumeLayout(False)
        CType(Me.dgvModuleView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel2.ResumeLayout(False)
        Me.panel2.PerformLayout()
        Me.groupBox1.ResumeLayout(False)
        Me.groupBox1.PerformLayout()
        CType(Me.dgvReceiveView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents panel1 As System.Windows.Forms.Panel
    Private WithEvents btActiveEngine As System.Windows.Forms.Button
    Private WithEvents btHideEngine As System.Windows.Forms.Button
    Private WithEvents btCloseEngine As System.Windows.Forms.Button
    Private WithEvents btResetEngine As System.Windows.Forms.Button
    Private WithEvents btGetModule As System.Windows.Forms.Button
    Private WithEvents btShowEngine As System.Windows.Forms.Button
    Friend WithEvents dgvModuleView As System.Windows.Forms.DataGridView
    Private WithEvents panel2 As System.Windows.Forms.Panel
    Private WithEvents tbID As System.Windows.Forms.TextBox
    Private WithEvents btReceive As System.Windows.Forms.Button
    Private WithEvents btSend As System.Windows.Forms.Button
    Private WithEvents tbD7 As System.Windows.Forms.TextBox
    Private WithEvents tbD6 As System.Windows.Forms.TextBox
    Private WithEvents label19 As System.Windows.Forms.Label
    Private WithEvents label20 As System.Windows.Forms.Label
    Private WithEvents tbD5 As System.Windows.Forms.TextBox
    Private WithEvents tbD4 As System.Windows.Forms.TextBox
    Private WithEvents label21 As System.Windows.Forms.Label
    Private WithEvents label22 As System.Windows.Forms.Label
    Private WithEvents tbD3 As System.Windows.Forms.TextBox
    Private WithEvents tbD2 As System.Windows.Forms.TextBox
    Private WithEvents label17 As System.Windows.Forms.Label
    Private WithEvents label18 As System.Windows.Forms.Label
    Private WithEvents tbD1 As System.Windows.Forms.TextBox
    Private WithEvents tbD0 As System.Windows.Forms.TextBox
    Private WithEvents label16 As System.Windows.Forms.Label
    Private WithEvents label15 As System.Windows.Forms.Label
    Private WithEvents cbDlen As System.Windows.Forms.ComboBox
    Private WithEvents label14 As System.Windows.Forms.Label
    Private WithEvents cbRTR As System.Windows.Forms.ComboBox
    Private WithEvents label13 As System.Windows.Forms.Label
    Private WithEvents label12 As System.Windows.Forms.Label
    Private WithEvents cbMode As System.Windows.Forms.ComboBox
    Private WithEvents label11 As System.Windows.Forms.Label
    Private WithEvents groupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents tbACM3 As System.Windows.Forms.TextBox
    Private WithEvents label10 As System.Windows.Forms.Label
    Private WithEvents tbACM2 As System.Windows.Forms.TextBox
    Private WithEvents label9 As System.Windows.Forms.Label
    Private WithEvents tbACM1 As System.Windows.Forms.TextBox
    Private WithEvents label8 As System.Windows.Forms.Label
    Private WithEvents tbACM0 As System.Windows.Forms.TextBox
    Private WithEvents label7 As System.Windows.Forms.Label
    Private WithEvents tbACC3 As System.Windows.Forms.TextBox
    Private WithEvents label6 As System.Windows.Forms.Label
    Private WithEvents tbACC2 As System.Windows.Forms.TextBox
    Private WithEvents label5 As System.Windows.Forms.Label
    Private WithEvents tbACC1 As System.Windows.Forms.TextBox
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents tbACC0 As System.Windows.Forms.TextBox
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents btCloseCAN As System.Windows.Forms.Button
    Private WithEvents btOpenCAN As System.Windows.Forms.Button
    Private WithEvents cbBaudRate As System.Windows.Forms.ComboBox
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents cbVxCANPort As System.Windows.Forms.ComboBox
    Private WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents dgvReceiveView As System.Windows.Forms.DataGridView
    Private WithEvents btCloseForm As System.Windows.Forms.Button
    Private WithEvents tbRxMsgCount As System.Windows.Forms.TextBox
    Private WithEvents btRxMsgCount As System.Windows.Forms.Button
End Class
