<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Config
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
        Me.Panel = New System.Windows.Forms.Panel
        Me.Butt_Ethercat = New System.Windows.Forms.Button
        Me.Button_Reset = New System.Windows.Forms.Button
        Me.Butt_Ethernet = New System.Windows.Forms.Button
        Me.Butt_Profinet = New System.Windows.Forms.Button
        Me.LabelProtoc = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.CanopenButt = New System.Windows.Forms.Button
        Me.Modbusbutt = New System.Windows.Forms.Button
        Me.DeviceButt = New System.Windows.Forms.Button
        Me.ProfibusButt = New System.Windows.Forms.Button
        Me.Cella8 = New System.Windows.Forms.Label
        Me.Cella7 = New System.Windows.Forms.Label
        Me.Cella6 = New System.Windows.Forms.Label
        Me.Cella5 = New System.Windows.Forms.Label
        Me.Cella4 = New System.Windows.Forms.Label
        Me.Cella3 = New System.Windows.Forms.Label
        Me.Cella2 = New System.Windows.Forms.Label
        Me.Cella1 = New System.Windows.Forms.Label
        Me.ButtonSpan8 = New System.Windows.Forms.Button
        Me.ButtonSpan7 = New System.Windows.Forms.Button
        Me.ButtonSpan6 = New System.Windows.Forms.Button
        Me.ButtonSpan5 = New System.Windows.Forms.Button
        Me.ButtonSpan4 = New System.Windows.Forms.Button
        Me.ButtonSpan3 = New System.Windows.Forms.Button
        Me.ButtonSpan2 = New System.Windows.Forms.Button
        Me.ButtonSpan1 = New System.Windows.Forms.Button
        Me.SaveCloseButton = New System.Windows.Forms.Button
        Me.ButtonZero8 = New System.Windows.Forms.Button
        Me.ButtonZero7 = New System.Windows.Forms.Button
        Me.ButtonZero6 = New System.Windows.Forms.Button
        Me.ButtonZero5 = New System.Windows.Forms.Button
        Me.ButtonZero4 = New System.Windows.Forms.Button
        Me.ButtonZero3 = New System.Windows.Forms.Button
        Me.ButtonZero2 = New System.Windows.Forms.Button
        Me.ButtonZero1 = New System.Windows.Forms.Button
        Me.Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel
        '
        Me.Panel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel.AutoScroll = True
        Me.Panel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel.BackColor = System.Drawing.Color.FromArgb(CType(CType(175, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.Panel.Controls.Add(Me.Butt_Ethercat)
        Me.Panel.Controls.Add(Me.Button_Reset)
        Me.Panel.Controls.Add(Me.Butt_Ethernet)
        Me.Panel.Controls.Add(Me.Butt_Profinet)
        Me.Panel.Controls.Add(Me.LabelProtoc)
        Me.Panel.Controls.Add(Me.Label15)
        Me.Panel.Controls.Add(Me.CanopenButt)
        Me.Panel.Controls.Add(Me.Modbusbutt)
        Me.Panel.Controls.Add(Me.DeviceButt)
        Me.Panel.Controls.Add(Me.ProfibusButt)
        Me.Panel.Controls.Add(Me.Cella8)
        Me.Panel.Controls.Add(Me.Cella7)
        Me.Panel.Controls.Add(Me.Cella6)
        Me.Panel.Controls.Add(Me.Cella5)
        Me.Panel.Controls.Add(Me.Cella4)
        Me.Panel.Controls.Add(Me.Cella3)
        Me.Panel.Controls.Add(Me.Cella2)
        Me.Panel.Controls.Add(Me.Cella1)
        Me.Panel.Controls.Add(Me.ButtonSpan8)
        Me.Panel.Controls.Add(Me.ButtonSpan7)
        Me.Panel.Controls.Add(Me.ButtonSpan6)
        Me.Panel.Controls.Add(Me.ButtonSpan5)
        Me.Panel.Controls.Add(Me.ButtonSpan4)
        Me.Panel.Controls.Add(Me.ButtonSpan3)
        Me.Panel.Controls.Add(Me.ButtonSpan2)
        Me.Panel.Controls.Add(Me.ButtonSpan1)
        Me.Panel.Controls.Add(Me.SaveCloseButton)
        Me.Panel.Controls.Add(Me.ButtonZero8)
        Me.Panel.Controls.Add(Me.ButtonZero7)
        Me.Panel.Controls.Add(Me.ButtonZero6)
        Me.Panel.Controls.Add(Me.ButtonZero5)
        Me.Panel.Controls.Add(Me.ButtonZero4)
        Me.Panel.Controls.Add(Me.ButtonZero3)
        Me.Panel.Controls.Add(Me.ButtonZero2)
        Me.Panel.Controls.Add(Me.ButtonZero1)
        Me.Panel.ForeColor = System.Drawing.Color.White
        Me.Panel.Location = New System.Drawing.Point(19, 12)
        Me.Panel.Name = "Panel"
        Me.Panel.Size = New System.Drawing.Size(241, 512)
        Me.Panel.TabIndex = 44
        '
        'Butt_Ethercat
        '
        Me.Butt_Ethercat.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Butt_Ethercat.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.Butt_Ethercat.FlatAppearance.BorderSize = 0
        Me.Butt_Ethercat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Butt_Ethercat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Butt_Ethercat.ForeColor = System.Drawing.Color.White
        Me.Butt_Ethercat.Location = New System.Drawing.Point(33, 172)
        Me.Butt_Ethercat.Name = "Butt_Ethercat"
        Me.Butt_Ethercat.Size = New System.Drawing.Size(74, 22)
        Me.Butt_Ethercat.TabIndex = 78
        Me.Butt_Ethercat.Text = "EtherCAT"
        Me.Butt_Ethercat.UseVisualStyleBackColor = False
        '
        'Button_Reset
        '
        Me.Button_Reset.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Button_Reset.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.Button_Reset.FlatAppearance.BorderSize = 0
        Me.Button_Reset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Reset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Reset.ForeColor = System.Drawing.Color.White
        Me.Button_Reset.Location = New System.Drawing.Point(40, 9)
        Me.Button_Reset.Name = "Button_Reset"
        Me.Button_Reset.Size = New System.Drawing.Size(160, 40)
        Me.Button_Reset.TabIndex = 77
        Me.Button_Reset.Text = "RESET CONTATORE MEMORIZZAZIONI"
        Me.Button_Reset.UseVisualStyleBackColor = False
        '
        'Butt_Ethernet
        '
        Me.Butt_Ethernet.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Butt_Ethernet.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.Butt_Ethernet.FlatAppearance.BorderSize = 0
        Me.Butt_Ethernet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Butt_Ethernet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Butt_Ethernet.ForeColor = System.Drawing.Color.White
        Me.Butt_Ethernet.Location = New System.Drawing.Point(113, 143)
        Me.Butt_Ethernet.Name = "Butt_Ethernet"
        Me.Butt_Ethernet.Size = New System.Drawing.Size(80, 22)
        Me.Butt_Ethernet.TabIndex = 76
        Me.Butt_Ethernet.Text = "Ethernet IP"
        Me.Butt_Ethernet.UseVisualStyleBackColor = False
        '
        'Butt_Profinet
        '
        Me.Butt_Profinet.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Butt_Profinet.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.Butt_Profinet.FlatAppearance.BorderSize = 0
        Me.Butt_Profinet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Butt_Profinet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Butt_Profinet.ForeColor = System.Drawing.Color.White
        Me.Butt_Profinet.Location = New System.Drawing.Point(33, 144)
        Me.Butt_Profinet.Name = "Butt_Profinet"
        Me.Butt_Profinet.Size = New System.Drawing.Size(74, 22)
        Me.Butt_Profinet.TabIndex = 75
        Me.Butt_Profinet.Text = "Profinet"
        Me.Butt_Profinet.UseVisualStyleBackColor = False
        '
        'LabelProtoc
        '
        Me.LabelProtoc.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LabelProtoc.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.LabelProtoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProtoc.Location = New System.Drawing.Point(0, 58)
        Me.LabelProtoc.Name = "LabelProtoc"
        Me.LabelProtoc.Size = New System.Drawing.Size(241, 25)
        Me.LabelProtoc.TabIndex = 44
        Me.LabelProtoc.Text = "SELECT PROTOCOLL"
        Me.LabelProtoc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(0, 205)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(241, 25)
        Me.Label15.TabIndex = 49
        Me.Label15.Text = "SAVE ZERO AND FS POINTS"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CanopenButt
        '
        Me.CanopenButt.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.CanopenButt.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.CanopenButt.FlatAppearance.BorderSize = 0
        Me.CanopenButt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CanopenButt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CanopenButt.ForeColor = System.Drawing.Color.White
        Me.CanopenButt.Location = New System.Drawing.Point(113, 114)
        Me.CanopenButt.Name = "CanopenButt"
        Me.CanopenButt.Size = New System.Drawing.Size(80, 23)
        Me.CanopenButt.TabIndex = 48
        Me.CanopenButt.Text = "Canopen"
        Me.CanopenButt.UseVisualStyleBackColor = False
        '
        'Modbusbutt
        '
        Me.Modbusbutt.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Modbusbutt.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.Modbusbutt.FlatAppearance.BorderSize = 0
        Me.Modbusbutt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Modbusbutt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Modbusbutt.ForeColor = System.Drawing.Color.White
        Me.Modbusbutt.Location = New System.Drawing.Point(33, 114)
        Me.Modbusbutt.Name = "Modbusbutt"
        Me.Modbusbutt.Size = New System.Drawing.Size(74, 22)
        Me.Modbusbutt.TabIndex = 47
        Me.Modbusbutt.Text = "Modbus"
        Me.Modbusbutt.UseVisualStyleBackColor = False
        '
        'DeviceButt
        '
        Me.DeviceButt.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.DeviceButt.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.DeviceButt.FlatAppearance.BorderSize = 0
        Me.DeviceButt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DeviceButt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeviceButt.ForeColor = System.Drawing.Color.White
        Me.DeviceButt.Location = New System.Drawing.Point(113, 86)
        Me.DeviceButt.Name = "DeviceButt"
        Me.DeviceButt.Size = New System.Drawing.Size(80, 22)
        Me.DeviceButt.TabIndex = 46
        Me.DeviceButt.Text = "Devicenet"
        Me.DeviceButt.UseVisualStyleBackColor = False
        '
        'ProfibusButt
        '
        Me.ProfibusButt.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ProfibusButt.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.ProfibusButt.FlatAppearance.BorderSize = 0
        Me.ProfibusButt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ProfibusButt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProfibusButt.ForeColor = System.Drawing.Color.White
        Me.ProfibusButt.Location = New System.Drawing.Point(33, 87)
        Me.ProfibusButt.Name = "ProfibusButt"
        Me.ProfibusButt.Size = New System.Drawing.Size(74, 21)
        Me.ProfibusButt.TabIndex = 45
        Me.ProfibusButt.Text = "Profibus"
        Me.ProfibusButt.UseVisualStyleBackColor = False
        '
        'Cella8
        '
        Me.Cella8.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Cella8.AutoSize = True
        Me.Cella8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cella8.Location = New System.Drawing.Point(11, 447)
        Me.Cella8.Name = "Cella8"
        Me.Cella8.Size = New System.Drawing.Size(55, 16)
        Me.Cella8.TabIndex = 71
        Me.Cella8.Text = "Cell N°8"
        '
        'Cella7
        '
        Me.Cella7.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Cella7.AutoSize = True
        Me.Cella7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cella7.Location = New System.Drawing.Point(11, 417)
        Me.Cella7.Name = "Cella7"
        Me.Cella7.Size = New System.Drawing.Size(55, 16)
        Me.Cella7.TabIndex = 68
        Me.Cella7.Text = "Cell N°7"
        '
        'Cella6
        '
        Me.Cella6.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Cella6.AutoSize = True
        Me.Cella6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cella6.Location = New System.Drawing.Point(11, 387)
        Me.Cella6.Name = "Cella6"
        Me.Cella6.Size = New System.Drawing.Size(55, 16)
        Me.Cella6.TabIndex = 65
        Me.Cella6.Text = "Cell N°6"
        '
        'Cella5
        '
        Me.Cella5.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Cella5.AutoSize = True
        Me.Cella5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cella5.Location = New System.Drawing.Point(11, 357)
        Me.Cella5.Name = "Cella5"
        Me.Cella5.Size = New System.Drawing.Size(55, 16)
        Me.Cella5.TabIndex = 62
        Me.Cella5.Text = "Cell N°5"
        '
        'Cella4
        '
        Me.Cella4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Cella4.AutoSize = True
        Me.Cella4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cella4.Location = New System.Drawing.Point(11, 327)
        Me.Cella4.Name = "Cella4"
        Me.Cella4.Size = New System.Drawing.Size(55, 16)
        Me.Cella4.TabIndex = 59
        Me.Cella4.Text = "Cell N°4"
        '
        'Cella3
        '
        Me.Cella3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Cella3.AutoSize = True
        Me.Cella3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cella3.Location = New System.Drawing.Point(11, 299)
        Me.Cella3.Name = "Cella3"
        Me.Cella3.Size = New System.Drawing.Size(55, 16)
        Me.Cella3.TabIndex = 56
        Me.Cella3.Text = "Cell N°3"
        '
        'Cella2
        '
        Me.Cella2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Cella2.AutoSize = True
        Me.Cella2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cella2.Location = New System.Drawing.Point(11, 267)
        Me.Cella2.Name = "Cella2"
        Me.Cella2.Size = New System.Drawing.Size(55, 16)
        Me.Cella2.TabIndex = 53
        Me.Cella2.Text = "Cell N°2"
        '
        'Cella1
        '
        Me.Cella1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Cella1.AutoSize = True
        Me.Cella1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cella1.Location = New System.Drawing.Point(11, 237)
        Me.Cella1.Name = "Cella1"
        Me.Cella1.Size = New System.Drawing.Size(55, 16)
        Me.Cella1.TabIndex = 50
        Me.Cella1.Text = "Cell N°1"
        '
        'ButtonSpan8
        '
        Me.ButtonSpan8.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ButtonSpan8.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.ButtonSpan8.FlatAppearance.BorderSize = 0
        Me.ButtonSpan8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSpan8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSpan8.ForeColor = System.Drawing.Color.White
        Me.ButtonSpan8.Location = New System.Drawing.Point(140, 444)
        Me.ButtonSpan8.Name = "ButtonSpan8"
        Me.ButtonSpan8.Size = New System.Drawing.Size(62, 25)
        Me.ButtonSpan8.TabIndex = 73
        Me.ButtonSpan8.Text = "Span"
        Me.ButtonSpan8.UseVisualStyleBackColor = False
        '
        'ButtonSpan7
        '
        Me.ButtonSpan7.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ButtonSpan7.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.ButtonSpan7.FlatAppearance.BorderSize = 0
        Me.ButtonSpan7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSpan7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSpan7.ForeColor = System.Drawing.Color.White
        Me.ButtonSpan7.Location = New System.Drawing.Point(140, 414)
        Me.ButtonSpan7.Name = "ButtonSpan7"
        Me.ButtonSpan7.Size = New System.Drawing.Size(62, 24)
        Me.ButtonSpan7.TabIndex = 70
        Me.ButtonSpan7.Text = "Span"
        Me.ButtonSpan7.UseVisualStyleBackColor = False
        '
        'ButtonSpan6
        '
        Me.ButtonSpan6.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ButtonSpan6.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.ButtonSpan6.FlatAppearance.BorderSize = 0
        Me.ButtonSpan6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSpan6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSpan6.ForeColor = System.Drawing.Color.White
        Me.ButtonSpan6.Location = New System.Drawing.Point(140, 384)
        Me.ButtonSpan6.Name = "ButtonSpan6"
        Me.ButtonSpan6.Size = New System.Drawing.Size(62, 24)
        Me.ButtonSpan6.TabIndex = 67
        Me.ButtonSpan6.Text = "Span"
        Me.ButtonSpan6.UseVisualStyleBackColor = False
        '
        'ButtonSpan5
        '
        Me.ButtonSpan5.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ButtonSpan5.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.ButtonSpan5.FlatAppearance.BorderSize = 0
        Me.ButtonSpan5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSpan5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSpan5.ForeColor = System.Drawing.Color.White
        Me.ButtonSpan5.Location = New System.Drawing.Point(140, 354)
        Me.ButtonSpan5.Name = "ButtonSpan5"
        Me.ButtonSpan5.Size = New System.Drawing.Size(62, 24)
        Me.ButtonSpan5.TabIndex = 64
        Me.ButtonSpan5.Text = "Span"
        Me.ButtonSpan5.UseVisualStyleBackColor = False
        '
        'ButtonSpan4
        '
        Me.ButtonSpan4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ButtonSpan4.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.ButtonSpan4.FlatAppearance.BorderSize = 0
        Me.ButtonSpan4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSpan4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSpan4.ForeColor = System.Drawing.Color.White
        Me.ButtonSpan4.Location = New System.Drawing.Point(140, 324)
        Me.ButtonSpan4.Name = "ButtonSpan4"
        Me.ButtonSpan4.Size = New System.Drawing.Size(62, 24)
        Me.ButtonSpan4.TabIndex = 61
        Me.ButtonSpan4.Text = "Span"
        Me.ButtonSpan4.UseVisualStyleBackColor = False
        '
        'ButtonSpan3
        '
        Me.ButtonSpan3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ButtonSpan3.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.ButtonSpan3.FlatAppearance.BorderSize = 0
        Me.ButtonSpan3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSpan3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSpan3.ForeColor = System.Drawing.Color.White
        Me.ButtonSpan3.Location = New System.Drawing.Point(140, 293)
        Me.ButtonSpan3.Name = "ButtonSpan3"
        Me.ButtonSpan3.Size = New System.Drawing.Size(62, 25)
        Me.ButtonSpan3.TabIndex = 58
        Me.ButtonSpan3.Text = "Span"
        Me.ButtonSpan3.UseVisualStyleBackColor = False
        '
        'ButtonSpan2
        '
        Me.ButtonSpan2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ButtonSpan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.ButtonSpan2.FlatAppearance.BorderSize = 0
        Me.ButtonSpan2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSpan2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSpan2.ForeColor = System.Drawing.Color.White
        Me.ButtonSpan2.Location = New System.Drawing.Point(140, 263)
        Me.ButtonSpan2.Name = "ButtonSpan2"
        Me.ButtonSpan2.Size = New System.Drawing.Size(62, 24)
        Me.ButtonSpan2.TabIndex = 55
        Me.ButtonSpan2.Text = "Span"
        Me.ButtonSpan2.UseVisualStyleBackColor = False
        '
        'ButtonSpan1
        '
        Me.ButtonSpan1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ButtonSpan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.ButtonSpan1.FlatAppearance.BorderSize = 0
        Me.ButtonSpan1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSpan1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSpan1.ForeColor = System.Drawing.Color.White
        Me.ButtonSpan1.Location = New System.Drawing.Point(140, 233)
        Me.ButtonSpan1.Name = "ButtonSpan1"
        Me.ButtonSpan1.Size = New System.Drawing.Size(62, 24)
        Me.ButtonSpan1.TabIndex = 52
        Me.ButtonSpan1.Text = "Span"
        Me.ButtonSpan1.UseVisualStyleBackColor = False
        '
        'SaveCloseButton
        '
        Me.SaveCloseButton.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.SaveCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.SaveCloseButton.DialogResult = System.Windows.Forms.DialogResult.No
        Me.SaveCloseButton.FlatAppearance.BorderSize = 0
        Me.SaveCloseButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SaveCloseButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveCloseButton.ForeColor = System.Drawing.Color.White
        Me.SaveCloseButton.Location = New System.Drawing.Point(72, 479)
        Me.SaveCloseButton.Name = "SaveCloseButton"
        Me.SaveCloseButton.Size = New System.Drawing.Size(130, 25)
        Me.SaveCloseButton.TabIndex = 1
        Me.SaveCloseButton.Text = "Close"
        Me.SaveCloseButton.UseVisualStyleBackColor = False
        '
        'ButtonZero8
        '
        Me.ButtonZero8.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ButtonZero8.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.ButtonZero8.FlatAppearance.BorderSize = 0
        Me.ButtonZero8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonZero8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonZero8.ForeColor = System.Drawing.Color.White
        Me.ButtonZero8.Location = New System.Drawing.Point(72, 443)
        Me.ButtonZero8.Name = "ButtonZero8"
        Me.ButtonZero8.Size = New System.Drawing.Size(62, 25)
        Me.ButtonZero8.TabIndex = 72
        Me.ButtonZero8.Text = "Zero"
        Me.ButtonZero8.UseVisualStyleBackColor = False
        '
        'ButtonZero7
        '
        Me.ButtonZero7.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ButtonZero7.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.ButtonZero7.FlatAppearance.BorderSize = 0
        Me.ButtonZero7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonZero7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonZero7.ForeColor = System.Drawing.Color.White
        Me.ButtonZero7.Location = New System.Drawing.Point(72, 413)
        Me.ButtonZero7.Name = "ButtonZero7"
        Me.ButtonZero7.Size = New System.Drawing.Size(62, 24)
        Me.ButtonZero7.TabIndex = 69
        Me.ButtonZero7.Text = "Zero"
        Me.ButtonZero7.UseVisualStyleBackColor = False
        '
        'ButtonZero6
        '
        Me.ButtonZero6.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ButtonZero6.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.ButtonZero6.FlatAppearance.BorderSize = 0
        Me.ButtonZero6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonZero6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonZero6.ForeColor = System.Drawing.Color.White
        Me.ButtonZero6.Location = New System.Drawing.Point(72, 383)
        Me.ButtonZero6.Name = "ButtonZero6"
        Me.ButtonZero6.Size = New System.Drawing.Size(62, 24)
        Me.ButtonZero6.TabIndex = 66
        Me.ButtonZero6.Text = "Zero"
        Me.ButtonZero6.UseVisualStyleBackColor = False
        '
        'ButtonZero5
        '
        Me.ButtonZero5.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ButtonZero5.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.ButtonZero5.FlatAppearance.BorderSize = 0
        Me.ButtonZero5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonZero5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonZero5.ForeColor = System.Drawing.Color.White
        Me.ButtonZero5.Location = New System.Drawing.Point(72, 353)
        Me.ButtonZero5.Name = "ButtonZero5"
        Me.ButtonZero5.Size = New System.Drawing.Size(62, 24)
        Me.ButtonZero5.TabIndex = 63
        Me.ButtonZero5.Text = "Zero"
        Me.ButtonZero5.UseVisualStyleBackColor = False
        '
        'ButtonZero4
        '
        Me.ButtonZero4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ButtonZero4.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.ButtonZero4.FlatAppearance.BorderSize = 0
        Me.ButtonZero4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonZero4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonZero4.ForeColor = System.Drawing.Color.White
        Me.ButtonZero4.Location = New System.Drawing.Point(72, 323)
        Me.ButtonZero4.Name = "ButtonZero4"
        Me.ButtonZero4.Size = New System.Drawing.Size(62, 24)
        Me.ButtonZero4.TabIndex = 60
        Me.ButtonZero4.Text = "Zero"
        Me.ButtonZero4.UseVisualStyleBackColor = False
        '
        'ButtonZero3
        '
        Me.ButtonZero3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ButtonZero3.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.ButtonZero3.FlatAppearance.BorderSize = 0
        Me.ButtonZero3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonZero3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonZero3.ForeColor = System.Drawing.Color.White
        Me.ButtonZero3.Location = New System.Drawing.Point(72, 293)
        Me.ButtonZero3.Name = "ButtonZero3"
        Me.ButtonZero3.Size = New System.Drawing.Size(62, 24)
        Me.ButtonZero3.TabIndex = 57
        Me.ButtonZero3.Text = "Zero"
        Me.ButtonZero3.UseVisualStyleBackColor = False
        '
        'ButtonZero2
        '
        Me.ButtonZero2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ButtonZero2.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.ButtonZero2.FlatAppearance.BorderSize = 0
        Me.ButtonZero2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonZero2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonZero2.ForeColor = System.Drawing.Color.White
        Me.ButtonZero2.Location = New System.Drawing.Point(72, 263)
        Me.ButtonZero2.Name = "ButtonZero2"
        Me.ButtonZero2.Size = New System.Drawing.Size(62, 24)
        Me.ButtonZero2.TabIndex = 54
        Me.ButtonZero2.Text = "Zero"
        Me.ButtonZero2.UseVisualStyleBackColor = False
        '
        'ButtonZero1
        '
        Me.ButtonZero1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ButtonZero1.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.ButtonZero1.FlatAppearance.BorderSize = 0
        Me.ButtonZero1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonZero1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonZero1.ForeColor = System.Drawing.Color.White
        Me.ButtonZero1.Location = New System.Drawing.Point(72, 234)
        Me.ButtonZero1.Name = "ButtonZero1"
        Me.ButtonZero1.Size = New System.Drawing.Size(62, 23)
        Me.ButtonZero1.TabIndex = 51
        Me.ButtonZero1.Text = "Zero"
        Me.ButtonZero1.UseVisualStyleBackColor = False
        '
        'Config
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(278, 537)
        Me.Controls.Add(Me.Panel)
        Me.Name = "Config"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Configurations"
        Me.Panel.ResumeLayout(False)
        Me.Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel As System.Windows.Forms.Panel
    Friend WithEvents Butt_Ethercat As System.Windows.Forms.Button
    Friend WithEvents Button_Reset As System.Windows.Forms.Button
    Friend WithEvents Butt_Ethernet As System.Windows.Forms.Button
    Friend WithEvents Butt_Profinet As System.Windows.Forms.Button
    Friend WithEvents LabelProtoc As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents CanopenButt As System.Windows.Forms.Button
    Friend WithEvents Modbusbutt As System.Windows.Forms.Button
    Friend WithEvents DeviceButt As System.Windows.Forms.Button
    Friend WithEvents ProfibusButt As System.Windows.Forms.Button
    Friend WithEvents Cella8 As System.Windows.Forms.Label
    Friend WithEvents Cella7 As System.Windows.Forms.Label
    Friend WithEvents Cella6 As System.Windows.Forms.Label
    Friend WithEvents Cella5 As System.Windows.Forms.Label
    Friend WithEvents Cella4 As System.Windows.Forms.Label
    Friend WithEvents Cella3 As System.Windows.Forms.Label
    Friend WithEvents Cella2 As System.Windows.Forms.Label
    Friend WithEvents Cella1 As System.Windows.Forms.Label
    Friend WithEvents ButtonSpan8 As System.Windows.Forms.Button
    Friend WithEvents ButtonSpan7 As System.Windows.Forms.Button
    Friend WithEvents ButtonSpan6 As System.Windows.Forms.Button
    Friend WithEvents ButtonSpan5 As System.Windows.Forms.Button
    Friend WithEvents ButtonSpan4 As System.Windows.Forms.Button
    Friend WithEvents ButtonSpan3 As System.Windows.Forms.Button
    Friend WithEvents ButtonSpan2 As System.Windows.Forms.Button
    Friend WithEvents ButtonSpan1 As System.Windows.Forms.Button
    Friend WithEvents SaveCloseButton As System.Windows.Forms.Button
    Friend WithEvents ButtonZero8 As System.Windows.Forms.Button
    Friend WithEvents ButtonZero7 As System.Windows.Forms.Button
    Friend WithEvents ButtonZero6 As System.Windows.Forms.Button
    Friend WithEvents ButtonZero5 As System.Windows.Forms.Button
    Friend WithEvents ButtonZero4 As System.Windows.Forms.Button
    Friend WithEvents ButtonZero3 As System.Windows.Forms.Button
    Friend WithEvents ButtonZero2 As System.Windows.Forms.Button
    Friend WithEvents ButtonZero1 As System.Windows.Forms.Button
End Class
