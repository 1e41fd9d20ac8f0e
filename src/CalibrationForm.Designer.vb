Partial Class CalibrationForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalibrationForm))
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.JBOX = New System.Windows.Forms.Label
        Me.Peso3 = New System.Windows.Forms.TextBox
        Me.Peso2 = New System.Windows.Forms.TextBox
        Me.Peso1 = New System.Windows.Forms.TextBox
        Me.Peso4 = New System.Windows.Forms.TextBox
        Me.Peso5 = New System.Windows.Forms.TextBox
        Me.Peso6 = New System.Windows.Forms.TextBox
        Me.Peso7 = New System.Windows.Forms.TextBox
        Me.Peso8 = New System.Windows.Forms.TextBox
        Me.Weight1 = New System.Windows.Forms.Label
        Me.Weight2 = New System.Windows.Forms.Label
        Me.Weight3 = New System.Windows.Forms.Label
        Me.Weight4 = New System.Windows.Forms.Label
        Me.Weight5 = New System.Windows.Forms.Label
        Me.Weight6 = New System.Windows.Forms.Label
        Me.Weight7 = New System.Windows.Forms.Label
        Me.Weight8 = New System.Windows.Forms.Label
        Me.Version = New System.Windows.Forms.Label
        Me.SaveFile = New System.Windows.Forms.SaveFileDialog
        Me.PesoTotale = New System.Windows.Forms.TextBox
        Me.WeightTot = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.ComboBoxVisual = New System.Windows.Forms.ComboBox
        Me.TabTaratura = New System.Windows.Forms.TabControl
        Me.DeadCal = New System.Windows.Forms.TabPage
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabelZero = New System.Windows.Forms.Label
        Me.ComboBoxCh = New System.Windows.Forms.ComboBox
        Me.LabelChan = New System.Windows.Forms.Label
        Me.FSbutton = New System.Windows.Forms.Button
        Me.Zero_button = New System.Windows.Forms.Button
        Me.TextBoxFS = New System.Windows.Forms.TextBox
        Me.NumOfChan = New System.Windows.Forms.Label
        Me.Datasheet = New System.Windows.Forms.TabPage
        Me.DefaultCalButton = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextmVFS8 = New System.Windows.Forms.TextBox
        Me.TextmVFS7 = New System.Windows.Forms.TextBox
        Me.TextmVFS6 = New System.Windows.Forms.TextBox
        Me.TextmVFS5 = New System.Windows.Forms.TextBox
        Me.TextmVFS4 = New System.Windows.Forms.TextBox
        Me.TextmVFS3 = New System.Windows.Forms.TextBox
        Me.TextmVFS2 = New System.Windows.Forms.TextBox
        Me.TextmVFS1 = New System.Windows.Forms.TextBox
        Me.TextZero8 = New System.Windows.Forms.TextBox
        Me.TextZero7 = New System.Windows.Forms.TextBox
        Me.TextZero6 = New System.Windows.Forms.TextBox
        Me.TextZero5 = New System.Windows.Forms.TextBox
        Me.TextZero4 = New System.Windows.Forms.TextBox
        Me.TextZero3 = New System.Windows.Forms.TextBox
        Me.TextZero2 = New System.Windows.Forms.TextBox
        Me.TextZero1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextCapac8 = New System.Windows.Forms.TextBox
        Me.TextCapac7 = New System.Windows.Forms.TextBox
        Me.TextCapac6 = New System.Windows.Forms.TextBox
        Me.TextCapac5 = New System.Windows.Forms.TextBox
        Me.TextCapac4 = New System.Windows.Forms.TextBox
        Me.TextCapac3 = New System.Windows.Forms.TextBox
        Me.TextCapac2 = New System.Windows.Forms.TextBox
        Me.CalButton = New System.Windows.Forms.Button
        Me.TextCapac1 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.SaveCal = New System.Windows.Forms.TabPage
        Me.FineButton = New System.Windows.Forms.Button
        Me.SalvaButton = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.DelayButton = New System.Windows.Forms.Button
        Me.Ritardo = New System.Windows.Forms.Label
        Me.ValDivButton = New System.Windows.Forms.Button
        Me.ComboBoxVD = New System.Windows.Forms.ComboBox
        Me.TextBoxDelay = New System.Windows.Forms.TextBox
        Me.ValDiv = New System.Windows.Forms.Label
        Me.FilterButton = New System.Windows.Forms.Button
        Me.TextBoxFilter = New System.Windows.Forms.TextBox
        Me.Filtro = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.TextBoxAddr = New System.Windows.Forms.TextBox
        Me.SetAddress = New System.Windows.Forms.Button
        Me.RateButton = New System.Windows.Forms.Button
        Me.ComboBoxRate = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Output = New System.Windows.Forms.Label
        Me.ComboBaud = New System.Windows.Forms.ComboBox
        Me.SetBaud = New System.Windows.Forms.Button
        Me.SetChButton = New System.Windows.Forms.Button
        Me.TextChannel = New System.Windows.Forms.TextBox
        Me.DisconnectButton = New System.Windows.Forms.Button
        Me.SaveButton = New System.Windows.Forms.Button
        Me.EscButton = New System.Windows.Forms.Button
        Me.BootButton = New System.Windows.Forms.Button
        Me.LoadButton = New System.Windows.Forms.Button
        Me.ZeroFSButt = New System.Windows.Forms.Button
        Me.EnableButton = New System.Windows.Forms.Button
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.TextBoxMem = New System.Windows.Forms.TextBox
        Me.SaveEscButton = New System.Windows.Forms.Button
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel
        Me.PanelSettings = New System.Windows.Forms.Panel
        Me.SetFormat = New System.Windows.Forms.Button
        Me.ComboFormat = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.SetPDT404 = New System.Windows.Forms.Button
        Me.ComboBoxCmp = New System.Windows.Forms.ComboBox
        Me.Compatibilita = New System.Windows.Forms.Label
        Me.PanelEthernet = New System.Windows.Forms.Panel
        Me.Butt_ProgIP = New System.Windows.Forms.Button
        Me.Address_IP = New System.Windows.Forms.Label
        Me.BoxIP1 = New System.Windows.Forms.TextBox
        Me.BoxIP2 = New System.Windows.Forms.TextBox
        Me.BoxIP3 = New System.Windows.Forms.TextBox
        Me.BoxIP4 = New System.Windows.Forms.TextBox
        Me.Subnet = New System.Windows.Forms.Label
        Me.BoxMusk1 = New System.Windows.Forms.TextBox
        Me.BoxMusk2 = New System.Windows.Forms.TextBox
        Me.BoxMusk3 = New System.Windows.Forms.TextBox
        Me.BoxMusk4 = New System.Windows.Forms.TextBox
        Me.Butt_ReadIP = New System.Windows.Forms.Button
        Me.Canale = New System.Windows.Forms.Label
        Me.PanelDim = New System.Windows.Forms.Panel
        Me.Butt_Read_Area = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.Butt_Prog_Area = New System.Windows.Forms.Button
        Me.ComboOUT_Area = New System.Windows.Forms.ComboBox
        Me.ComboIN_Area = New System.Windows.Forms.ComboBox
        Me.Lab_Output = New System.Windows.Forms.Label
        Me.Lab_Input = New System.Windows.Forms.Label
        Me.OpenFile = New System.Windows.Forms.OpenFileDialog
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LinguaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EnglishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PolskiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ManualeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EsciToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TabTaratura.SuspendLayout()
        Me.DeadCal.SuspendLayout()
        Me.Datasheet.SuspendLayout()
        Me.SaveCal.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.PanelSettings.SuspendLayout()
        Me.PanelEthernet.SuspendLayout()
        Me.PanelDim.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SerialPort1
        '
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 200
        '
        'Timer2
        '
        '
        'JBOX
        '
        Me.JBOX.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.JBOX.AutoSize = True
        Me.JBOX.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.JBOX.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JBOX.Location = New System.Drawing.Point(241, 0)
        Me.JBOX.Name = "JBOX"
        Me.JBOX.Size = New System.Drawing.Size(325, 32)
        Me.JBOX.TabIndex = 1
        Me.JBOX.Text = "NBOX"
        '
        'Peso3
        '
        Me.Peso3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Peso3.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.Peso3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Peso3.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Peso3.ForeColor = System.Drawing.Color.White
        Me.Peso3.Location = New System.Drawing.Point(3, 85)
        Me.Peso3.Name = "Peso3"
        Me.Peso3.ReadOnly = True
        Me.Peso3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Peso3.Size = New System.Drawing.Size(178, 37)
        Me.Peso3.TabIndex = 12
        Me.Peso3.TabStop = False
        Me.Peso3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Peso2
        '
        Me.Peso2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Peso2.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.Peso2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Peso2.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Peso2.ForeColor = System.Drawing.Color.White
        Me.Peso2.Location = New System.Drawing.Point(387, 19)
        Me.Peso2.Name = "Peso2"
        Me.Peso2.ReadOnly = True
        Me.Peso2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Peso2.Size = New System.Drawing.Size(179, 37)
        Me.Peso2.TabIndex = 11
        Me.Peso2.TabStop = False
        Me.Peso2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Peso2.Visible = False
        '
        'Peso1
        '
        Me.Peso1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Peso1.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.Peso1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Peso1.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Peso1.ForeColor = System.Drawing.Color.White
        Me.Peso1.Location = New System.Drawing.Point(3, 19)
        Me.Peso1.Name = "Peso1"
        Me.Peso1.ReadOnly = True
        Me.Peso1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Peso1.Size = New System.Drawing.Size(178, 37)
        Me.Peso1.TabIndex = 10
        Me.Peso1.TabStop = False
        Me.Peso1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Peso1.Visible = False
        '
        'Peso4
        '
        Me.Peso4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Peso4.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.Peso4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Peso4.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Peso4.ForeColor = System.Drawing.Color.White
        Me.Peso4.Location = New System.Drawing.Point(387, 85)
        Me.Peso4.Name = "Peso4"
        Me.Peso4.ReadOnly = True
        Me.Peso4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Peso4.Size = New System.Drawing.Size(179, 37)
        Me.Peso4.TabIndex = 13
        Me.Peso4.TabStop = False
        Me.Peso4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Peso4.Visible = False
        '
        'Peso5
        '
        Me.Peso5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Peso5.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.Peso5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Peso5.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Peso5.ForeColor = System.Drawing.Color.White
        Me.Peso5.Location = New System.Drawing.Point(3, 222)
        Me.Peso5.Name = "Peso5"
        Me.Peso5.ReadOnly = True
        Me.Peso5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Peso5.Size = New System.Drawing.Size(178, 37)
        Me.Peso5.TabIndex = 15
        Me.Peso5.TabStop = False
        Me.Peso5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Peso5.Visible = False
        '
        'Peso6
        '
        Me.Peso6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Peso6.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.Peso6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Peso6.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Peso6.ForeColor = System.Drawing.Color.White
        Me.Peso6.Location = New System.Drawing.Point(387, 222)
        Me.Peso6.Name = "Peso6"
        Me.Peso6.ReadOnly = True
        Me.Peso6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Peso6.Size = New System.Drawing.Size(179, 37)
        Me.Peso6.TabIndex = 16
        Me.Peso6.TabStop = False
        Me.Peso6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Peso6.Visible = False
        '
        'Peso7
        '
        Me.Peso7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Peso7.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.Peso7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Peso7.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Peso7.ForeColor = System.Drawing.Color.White
        Me.Peso7.Location = New System.Drawing.Point(3, 290)
        Me.Peso7.Name = "Peso7"
        Me.Peso7.ReadOnly = True
        Me.Peso7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Peso7.Size = New System.Drawing.Size(178, 37)
        Me.Peso7.TabIndex = 17
        Me.Peso7.TabStop = False
        Me.Peso7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Peso7.Visible = False
        '
        'Peso8
        '
        Me.Peso8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Peso8.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.Peso8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Peso8.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Peso8.ForeColor = System.Drawing.Color.White
        Me.Peso8.Location = New System.Drawing.Point(387, 290)
        Me.Peso8.Name = "Peso8"
        Me.Peso8.ReadOnly = True
        Me.Peso8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Peso8.Size = New System.Drawing.Size(179, 37)
        Me.Peso8.TabIndex = 18
        Me.Peso8.TabStop = False
        Me.Peso8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Peso8.Visible = False
        '
        'Weight1
        '
        Me.Weight1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Weight1.AutoSize = True
        Me.Weight1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Weight1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.Weight1.Location = New System.Drawing.Point(3, 0)
        Me.Weight1.Name = "Weight1"
        Me.Weight1.Size = New System.Drawing.Size(178, 16)
        Me.Weight1.TabIndex = 1
        Me.Weight1.Tag = "0"
        Me.Weight1.Text = "Weight 1"
        Me.Weight1.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Weight2
        '
        Me.Weight2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Weight2.AutoSize = True
        Me.Weight2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Weight2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.Weight2.Location = New System.Drawing.Point(387, 0)
        Me.Weight2.Name = "Weight2"
        Me.Weight2.Size = New System.Drawing.Size(179, 16)
        Me.Weight2.TabIndex = 2
        Me.Weight2.Text = "Weight 2"
        Me.Weight2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Weight2.Visible = False
        '
        'Weight3
        '
        Me.Weight3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Weight3.AutoSize = True
        Me.Weight3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Weight3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.Weight3.Location = New System.Drawing.Point(3, 65)
        Me.Weight3.Name = "Weight3"
        Me.Weight3.Size = New System.Drawing.Size(178, 17)
        Me.Weight3.TabIndex = 3
        Me.Weight3.Text = "Weight 3"
        Me.Weight3.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Weight3.Visible = False
        '
        'Weight4
        '
        Me.Weight4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Weight4.AutoSize = True
        Me.Weight4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Weight4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.Weight4.Location = New System.Drawing.Point(387, 65)
        Me.Weight4.Name = "Weight4"
        Me.Weight4.Size = New System.Drawing.Size(179, 17)
        Me.Weight4.TabIndex = 4
        Me.Weight4.Text = "Weight 4"
        Me.Weight4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Weight4.Visible = False
        '
        'Weight5
        '
        Me.Weight5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Weight5.AutoSize = True
        Me.Weight5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Weight5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.Weight5.Location = New System.Drawing.Point(3, 193)
        Me.Weight5.Name = "Weight5"
        Me.Weight5.Size = New System.Drawing.Size(178, 26)
        Me.Weight5.TabIndex = 6
        Me.Weight5.Text = "Weight 5"
        Me.Weight5.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Weight5.Visible = False
        '
        'Weight6
        '
        Me.Weight6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Weight6.AutoSize = True
        Me.Weight6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Weight6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.Weight6.Location = New System.Drawing.Point(387, 193)
        Me.Weight6.Name = "Weight6"
        Me.Weight6.Size = New System.Drawing.Size(179, 26)
        Me.Weight6.TabIndex = 7
        Me.Weight6.Text = "Weight 6"
        Me.Weight6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Weight6.Visible = False
        '
        'Weight7
        '
        Me.Weight7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Weight7.AutoSize = True
        Me.Weight7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Weight7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.Weight7.Location = New System.Drawing.Point(3, 268)
        Me.Weight7.Name = "Weight7"
        Me.Weight7.Size = New System.Drawing.Size(178, 19)
        Me.Weight7.TabIndex = 8
        Me.Weight7.Text = "Weight 7"
        Me.Weight7.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Weight7.Visible = False
        '
        'Weight8
        '
        Me.Weight8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Weight8.AutoSize = True
        Me.Weight8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Weight8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.Weight8.Location = New System.Drawing.Point(387, 268)
        Me.Weight8.Name = "Weight8"
        Me.Weight8.Size = New System.Drawing.Size(179, 19)
        Me.Weight8.TabIndex = 9
        Me.Weight8.Text = "Weight 8"
        Me.Weight8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Weight8.Visible = False
        '
        'Version
        '
        Me.Version.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Version.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.Version.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Version.ForeColor = System.Drawing.Color.White
        Me.Version.Location = New System.Drawing.Point(581, 2)
        Me.Version.Name = "Version"
        Me.Version.Size = New System.Drawing.Size(424, 33)
        Me.Version.TabIndex = 21
        Me.Version.Text = "Software Version:"
        Me.Version.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PesoTotale
        '
        Me.PesoTotale.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PesoTotale.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.PesoTotale.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PesoTotale.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PesoTotale.ForeColor = System.Drawing.Color.White
        Me.PesoTotale.Location = New System.Drawing.Point(187, 151)
        Me.PesoTotale.Name = "PesoTotale"
        Me.PesoTotale.ReadOnly = True
        Me.PesoTotale.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PesoTotale.Size = New System.Drawing.Size(194, 42)
        Me.PesoTotale.TabIndex = 14
        Me.PesoTotale.TabStop = False
        Me.PesoTotale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'WeightTot
        '
        Me.WeightTot.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WeightTot.AutoSize = True
        Me.WeightTot.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WeightTot.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.WeightTot.Location = New System.Drawing.Point(187, 133)
        Me.WeightTot.Name = "WeightTot"
        Me.WeightTot.Size = New System.Drawing.Size(194, 15)
        Me.WeightTot.TabIndex = 5
        Me.WeightTot.Text = "TOTAL"
        Me.WeightTot.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(31, 8)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(91, 15)
        Me.Label18.TabIndex = 19
        Me.Label18.Text = "Displaying:"
        '
        'ComboBoxVisual
        '
        Me.ComboBoxVisual.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxVisual.FormattingEnabled = True
        Me.ComboBoxVisual.Location = New System.Drawing.Point(128, 3)
        Me.ComboBoxVisual.Name = "ComboBoxVisual"
        Me.ComboBoxVisual.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBoxVisual.Size = New System.Drawing.Size(106, 24)
        Me.ComboBoxVisual.TabIndex = 0
        Me.ComboBoxVisual.TabStop = False
        '
        'TabTaratura
        '
        Me.TabTaratura.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabTaratura.Controls.Add(Me.DeadCal)
        Me.TabTaratura.Controls.Add(Me.Datasheet)
        Me.TabTaratura.Controls.Add(Me.SaveCal)
        Me.TabTaratura.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabTaratura.Location = New System.Drawing.Point(581, 388)
        Me.TabTaratura.Name = "TabTaratura"
        Me.TabTaratura.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TabTaratura.SelectedIndex = 0
        Me.TabTaratura.Size = New System.Drawing.Size(424, 268)
        Me.TabTaratura.TabIndex = 83
        Me.TabTaratura.Visible = False
        '
        'DeadCal
        '
        Me.DeadCal.AutoScroll = True
        Me.DeadCal.BackColor = System.Drawing.Color.FromArgb(CType(CType(175, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.DeadCal.CausesValidation = False
        Me.DeadCal.Controls.Add(Me.Label1)
        Me.DeadCal.Controls.Add(Me.LabelZero)
        Me.DeadCal.Controls.Add(Me.ComboBoxCh)
        Me.DeadCal.Controls.Add(Me.LabelChan)
        Me.DeadCal.Controls.Add(Me.FSbutton)
        Me.DeadCal.Controls.Add(Me.Zero_button)
        Me.DeadCal.Controls.Add(Me.TextBoxFS)
        Me.DeadCal.Controls.Add(Me.NumOfChan)
        Me.DeadCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeadCal.ForeColor = System.Drawing.Color.White
        Me.DeadCal.Location = New System.Drawing.Point(4, 25)
        Me.DeadCal.Name = "DeadCal"
        Me.DeadCal.Padding = New System.Windows.Forms.Padding(3)
        Me.DeadCal.Size = New System.Drawing.Size(416, 239)
        Me.DeadCal.TabIndex = 0
        Me.DeadCal.Text = "Dead Weight Calib."
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(44, 115)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(351, 32)
        Me.Label1.TabIndex = 89
        Me.Label1.Text = "Load a known weight and enter the value here, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                 then press FS Cali" & _
            "bration"
        '
        'LabelZero
        '
        Me.LabelZero.AutoSize = True
        Me.LabelZero.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelZero.ForeColor = System.Drawing.Color.White
        Me.LabelZero.Location = New System.Drawing.Point(41, 60)
        Me.LabelZero.Name = "LabelZero"
        Me.LabelZero.Size = New System.Drawing.Size(354, 16)
        Me.LabelZero.TabIndex = 87
        Me.LabelZero.Text = "With the load cell unloaded press Zero Calibration"
        '
        'ComboBoxCh
        '
        Me.ComboBoxCh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxCh.FormattingEnabled = True
        Me.ComboBoxCh.Location = New System.Drawing.Point(148, 33)
        Me.ComboBoxCh.Name = "ComboBoxCh"
        Me.ComboBoxCh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBoxCh.Size = New System.Drawing.Size(128, 24)
        Me.ComboBoxCh.TabIndex = 85
        '
        'LabelChan
        '
        Me.LabelChan.AutoSize = True
        Me.LabelChan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelChan.ForeColor = System.Drawing.Color.White
        Me.LabelChan.Location = New System.Drawing.Point(283, 37)
        Me.LabelChan.Name = "LabelChan"
        Me.LabelChan.Size = New System.Drawing.Size(68, 16)
        Me.LabelChan.TabIndex = 86
        Me.LabelChan.Text = "Channel:"
        '
        'FSbutton
        '
        Me.FSbutton.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.FSbutton.FlatAppearance.BorderSize = 0
        Me.FSbutton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FSbutton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FSbutton.Location = New System.Drawing.Point(149, 178)
        Me.FSbutton.Name = "FSbutton"
        Me.FSbutton.Size = New System.Drawing.Size(129, 31)
        Me.FSbutton.TabIndex = 91
        Me.FSbutton.Text = "FS Calibration"
        Me.FSbutton.UseVisualStyleBackColor = False
        '
        'Zero_button
        '
        Me.Zero_button.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.Zero_button.FlatAppearance.BorderSize = 0
        Me.Zero_button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Zero_button.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Zero_button.Location = New System.Drawing.Point(149, 79)
        Me.Zero_button.Name = "Zero_button"
        Me.Zero_button.Size = New System.Drawing.Size(127, 33)
        Me.Zero_button.TabIndex = 88
        Me.Zero_button.Text = "Zero Calibration"
        Me.Zero_button.UseVisualStyleBackColor = False
        '
        'TextBoxFS
        '
        Me.TextBoxFS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxFS.Location = New System.Drawing.Point(126, 150)
        Me.TextBoxFS.Name = "TextBoxFS"
        Me.TextBoxFS.Size = New System.Drawing.Size(169, 22)
        Me.TextBoxFS.TabIndex = 90
        Me.TextBoxFS.Text = "0"
        Me.TextBoxFS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NumOfChan
        '
        Me.NumOfChan.AutoSize = True
        Me.NumOfChan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumOfChan.ForeColor = System.Drawing.Color.White
        Me.NumOfChan.Location = New System.Drawing.Point(134, 12)
        Me.NumOfChan.Name = "NumOfChan"
        Me.NumOfChan.Size = New System.Drawing.Size(151, 16)
        Me.NumOfChan.TabIndex = 84
        Me.NumOfChan.Text = "Number of Channels:"
        '
        'Datasheet
        '
        Me.Datasheet.BackColor = System.Drawing.Color.FromArgb(CType(CType(175, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.Datasheet.Controls.Add(Me.DefaultCalButton)
        Me.Datasheet.Controls.Add(Me.Label13)
        Me.Datasheet.Controls.Add(Me.Label12)
        Me.Datasheet.Controls.Add(Me.Label11)
        Me.Datasheet.Controls.Add(Me.Label9)
        Me.Datasheet.Controls.Add(Me.Label8)
        Me.Datasheet.Controls.Add(Me.Label6)
        Me.Datasheet.Controls.Add(Me.Label5)
        Me.Datasheet.Controls.Add(Me.Label4)
        Me.Datasheet.Controls.Add(Me.Label3)
        Me.Datasheet.Controls.Add(Me.TextmVFS8)
        Me.Datasheet.Controls.Add(Me.TextmVFS7)
        Me.Datasheet.Controls.Add(Me.TextmVFS6)
        Me.Datasheet.Controls.Add(Me.TextmVFS5)
        Me.Datasheet.Controls.Add(Me.TextmVFS4)
        Me.Datasheet.Controls.Add(Me.TextmVFS3)
        Me.Datasheet.Controls.Add(Me.TextmVFS2)
        Me.Datasheet.Controls.Add(Me.TextmVFS1)
        Me.Datasheet.Controls.Add(Me.TextZero8)
        Me.Datasheet.Controls.Add(Me.TextZero7)
        Me.Datasheet.Controls.Add(Me.TextZero6)
        Me.Datasheet.Controls.Add(Me.TextZero5)
        Me.Datasheet.Controls.Add(Me.TextZero4)
        Me.Datasheet.Controls.Add(Me.TextZero3)
        Me.Datasheet.Controls.Add(Me.TextZero2)
        Me.Datasheet.Controls.Add(Me.TextZero1)
        Me.Datasheet.Controls.Add(Me.Label2)
        Me.Datasheet.Controls.Add(Me.TextCapac8)
        Me.Datasheet.Controls.Add(Me.TextCapac7)
        Me.Datasheet.Controls.Add(Me.TextCapac6)
        Me.Datasheet.Controls.Add(Me.TextCapac5)
        Me.Datasheet.Controls.Add(Me.TextCapac4)
        Me.Datasheet.Controls.Add(Me.TextCapac3)
        Me.Datasheet.Controls.Add(Me.TextCapac2)
        Me.Datasheet.Controls.Add(Me.CalButton)
        Me.Datasheet.Controls.Add(Me.TextCapac1)
        Me.Datasheet.Controls.Add(Me.Label7)
        Me.Datasheet.ForeColor = System.Drawing.Color.White
        Me.Datasheet.Location = New System.Drawing.Point(4, 25)
        Me.Datasheet.Name = "Datasheet"
        Me.Datasheet.Padding = New System.Windows.Forms.Padding(3)
        Me.Datasheet.Size = New System.Drawing.Size(416, 239)
        Me.Datasheet.TabIndex = 1
        Me.Datasheet.Text = "Data Sheet Calib."
        '
        'DefaultCalButton
        '
        Me.DefaultCalButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.DefaultCalButton.FlatAppearance.BorderSize = 0
        Me.DefaultCalButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DefaultCalButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DefaultCalButton.Location = New System.Drawing.Point(96, 213)
        Me.DefaultCalButton.Name = "DefaultCalButton"
        Me.DefaultCalButton.Size = New System.Drawing.Size(99, 23)
        Me.DefaultCalButton.TabIndex = 128
        Me.DefaultCalButton.Text = "Default Calibr."
        Me.DefaultCalButton.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(5, 191)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(37, 16)
        Me.Label13.TabIndex = 123
        Me.Label13.Text = "CH8"
        Me.Label13.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(5, 167)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(37, 16)
        Me.Label12.TabIndex = 119
        Me.Label12.Text = "CH7"
        Me.Label12.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(5, 143)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(37, 16)
        Me.Label11.TabIndex = 115
        Me.Label11.Text = "CH6"
        Me.Label11.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(5, 119)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 16)
        Me.Label9.TabIndex = 111
        Me.Label9.Text = "CH5"
        Me.Label9.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(5, 95)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(37, 16)
        Me.Label8.TabIndex = 107
        Me.Label8.Text = "CH4"
        Me.Label8.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(5, 71)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 16)
        Me.Label6.TabIndex = 103
        Me.Label6.Text = "CH3"
        Me.Label6.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(5, 47)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 16)
        Me.Label5.TabIndex = 99
        Me.Label5.Text = "CH2"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(5, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 16)
        Me.Label4.TabIndex = 95
        Me.Label4.Text = "CH1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(299, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 16)
        Me.Label3.TabIndex = 94
        Me.Label3.Text = "mV/V Zero"
        '
        'TextmVFS8
        '
        Me.TextmVFS8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextmVFS8.Location = New System.Drawing.Point(166, 188)
        Me.TextmVFS8.Name = "TextmVFS8"
        Me.TextmVFS8.Size = New System.Drawing.Size(99, 22)
        Me.TextmVFS8.TabIndex = 125
        Me.TextmVFS8.Text = "2.0000"
        Me.TextmVFS8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextmVFS8.Visible = False
        '
        'TextmVFS7
        '
        Me.TextmVFS7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextmVFS7.Location = New System.Drawing.Point(166, 164)
        Me.TextmVFS7.Name = "TextmVFS7"
        Me.TextmVFS7.Size = New System.Drawing.Size(99, 22)
        Me.TextmVFS7.TabIndex = 121
        Me.TextmVFS7.Text = "2.0000"
        Me.TextmVFS7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextmVFS7.Visible = False
        '
        'TextmVFS6
        '
        Me.TextmVFS6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextmVFS6.Location = New System.Drawing.Point(166, 140)
        Me.TextmVFS6.Name = "TextmVFS6"
        Me.TextmVFS6.Size = New System.Drawing.Size(99, 22)
        Me.TextmVFS6.TabIndex = 117
        Me.TextmVFS6.Text = "2.0000"
        Me.TextmVFS6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextmVFS6.Visible = False
        '
        'TextmVFS5
        '
        Me.TextmVFS5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextmVFS5.Location = New System.Drawing.Point(166, 116)
        Me.TextmVFS5.Name = "TextmVFS5"
        Me.TextmVFS5.Size = New System.Drawing.Size(99, 22)
        Me.TextmVFS5.TabIndex = 113
        Me.TextmVFS5.Text = "2.0000"
        Me.TextmVFS5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextmVFS5.Visible = False
        '
        'TextmVFS4
        '
        Me.TextmVFS4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextmVFS4.Location = New System.Drawing.Point(166, 92)
        Me.TextmVFS4.Name = "TextmVFS4"
        Me.TextmVFS4.Size = New System.Drawing.Size(99, 22)
        Me.TextmVFS4.TabIndex = 109
        Me.TextmVFS4.Text = "2.0000"
        Me.TextmVFS4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextmVFS4.Visible = False
        '
        'TextmVFS3
        '
        Me.TextmVFS3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextmVFS3.Location = New System.Drawing.Point(166, 68)
        Me.TextmVFS3.Name = "TextmVFS3"
        Me.TextmVFS3.Size = New System.Drawing.Size(99, 22)
        Me.TextmVFS3.TabIndex = 105
        Me.TextmVFS3.Text = "2.0000"
        Me.TextmVFS3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextmVFS3.Visible = False
        '
        'TextmVFS2
        '
        Me.TextmVFS2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextmVFS2.Location = New System.Drawing.Point(166, 44)
        Me.TextmVFS2.Name = "TextmVFS2"
        Me.TextmVFS2.Size = New System.Drawing.Size(99, 22)
        Me.TextmVFS2.TabIndex = 101
        Me.TextmVFS2.Text = "2.0000"
        Me.TextmVFS2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextmVFS1
        '
        Me.TextmVFS1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextmVFS1.Location = New System.Drawing.Point(166, 20)
        Me.TextmVFS1.Name = "TextmVFS1"
        Me.TextmVFS1.Size = New System.Drawing.Size(99, 22)
        Me.TextmVFS1.TabIndex = 97
        Me.TextmVFS1.TabStop = False
        Me.TextmVFS1.Text = "2.0000"
        Me.TextmVFS1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextZero8
        '
        Me.TextZero8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextZero8.Location = New System.Drawing.Point(282, 188)
        Me.TextZero8.Name = "TextZero8"
        Me.TextZero8.Size = New System.Drawing.Size(102, 22)
        Me.TextZero8.TabIndex = 126
        Me.TextZero8.Text = "0.0000"
        Me.TextZero8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextZero8.Visible = False
        '
        'TextZero7
        '
        Me.TextZero7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextZero7.Location = New System.Drawing.Point(282, 164)
        Me.TextZero7.Name = "TextZero7"
        Me.TextZero7.Size = New System.Drawing.Size(102, 22)
        Me.TextZero7.TabIndex = 122
        Me.TextZero7.Text = "0.0000"
        Me.TextZero7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextZero7.Visible = False
        '
        'TextZero6
        '
        Me.TextZero6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextZero6.Location = New System.Drawing.Point(282, 140)
        Me.TextZero6.Name = "TextZero6"
        Me.TextZero6.Size = New System.Drawing.Size(102, 22)
        Me.TextZero6.TabIndex = 118
        Me.TextZero6.Text = "0.0000"
        Me.TextZero6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextZero6.Visible = False
        '
        'TextZero5
        '
        Me.TextZero5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextZero5.Location = New System.Drawing.Point(282, 116)
        Me.TextZero5.Name = "TextZero5"
        Me.TextZero5.Size = New System.Drawing.Size(102, 22)
        Me.TextZero5.TabIndex = 114
        Me.TextZero5.Text = "0.0000"
        Me.TextZero5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextZero5.Visible = False
        '
        'TextZero4
        '
        Me.TextZero4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextZero4.Location = New System.Drawing.Point(282, 92)
        Me.TextZero4.Name = "TextZero4"
        Me.TextZero4.Size = New System.Drawing.Size(102, 22)
        Me.TextZero4.TabIndex = 110
        Me.TextZero4.Text = "0.0000"
        Me.TextZero4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextZero4.Visible = False
        '
        'TextZero3
        '
        Me.TextZero3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextZero3.Location = New System.Drawing.Point(282, 68)
        Me.TextZero3.Name = "TextZero3"
        Me.TextZero3.Size = New System.Drawing.Size(102, 22)
        Me.TextZero3.TabIndex = 106
        Me.TextZero3.Text = "0.0000"
        Me.TextZero3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextZero3.Visible = False
        '
        'TextZero2
        '
        Me.TextZero2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextZero2.Location = New System.Drawing.Point(282, 44)
        Me.TextZero2.Name = "TextZero2"
        Me.TextZero2.Size = New System.Drawing.Size(102, 22)
        Me.TextZero2.TabIndex = 102
        Me.TextZero2.Text = "0.0000"
        Me.TextZero2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextZero1
        '
        Me.TextZero1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextZero1.Location = New System.Drawing.Point(282, 20)
        Me.TextZero1.Name = "TextZero1"
        Me.TextZero1.Size = New System.Drawing.Size(102, 22)
        Me.TextZero1.TabIndex = 98
        Me.TextZero1.Text = "0.0000"
        Me.TextZero1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(187, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 16)
        Me.Label2.TabIndex = 93
        Me.Label2.Text = "mV/V FS"
        '
        'TextCapac8
        '
        Me.TextCapac8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextCapac8.Location = New System.Drawing.Point(46, 188)
        Me.TextCapac8.Name = "TextCapac8"
        Me.TextCapac8.Size = New System.Drawing.Size(105, 22)
        Me.TextCapac8.TabIndex = 124
        Me.TextCapac8.Text = "0"
        Me.TextCapac8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextCapac8.Visible = False
        '
        'TextCapac7
        '
        Me.TextCapac7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextCapac7.Location = New System.Drawing.Point(46, 164)
        Me.TextCapac7.Name = "TextCapac7"
        Me.TextCapac7.Size = New System.Drawing.Size(105, 22)
        Me.TextCapac7.TabIndex = 120
        Me.TextCapac7.Text = "0"
        Me.TextCapac7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextCapac7.Visible = False
        '
        'TextCapac6
        '
        Me.TextCapac6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextCapac6.Location = New System.Drawing.Point(46, 140)
        Me.TextCapac6.Name = "TextCapac6"
        Me.TextCapac6.Size = New System.Drawing.Size(105, 22)
        Me.TextCapac6.TabIndex = 116
        Me.TextCapac6.Text = "0"
        Me.TextCapac6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextCapac6.Visible = False
        '
        'TextCapac5
        '
        Me.TextCapac5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextCapac5.Location = New System.Drawing.Point(46, 116)
        Me.TextCapac5.Name = "TextCapac5"
        Me.TextCapac5.Size = New System.Drawing.Size(105, 22)
        Me.TextCapac5.TabIndex = 112
        Me.TextCapac5.Text = "0"
        Me.TextCapac5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextCapac5.Visible = False
        '
        'TextCapac4
        '
        Me.TextCapac4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextCapac4.Location = New System.Drawing.Point(46, 92)
        Me.TextCapac4.Name = "TextCapac4"
        Me.TextCapac4.Size = New System.Drawing.Size(105, 22)
        Me.TextCapac4.TabIndex = 108
        Me.TextCapac4.Text = "0"
        Me.TextCapac4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextCapac4.Visible = False
        '
        'TextCapac3
        '
        Me.TextCapac3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextCapac3.Location = New System.Drawing.Point(46, 68)
        Me.TextCapac3.Name = "TextCapac3"
        Me.TextCapac3.Size = New System.Drawing.Size(105, 22)
        Me.TextCapac3.TabIndex = 104
        Me.TextCapac3.Text = "0"
        Me.TextCapac3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextCapac3.Visible = False
        '
        'TextCapac2
        '
        Me.TextCapac2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextCapac2.Location = New System.Drawing.Point(46, 44)
        Me.TextCapac2.Name = "TextCapac2"
        Me.TextCapac2.Size = New System.Drawing.Size(105, 22)
        Me.TextCapac2.TabIndex = 100
        Me.TextCapac2.Text = "0"
        Me.TextCapac2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CalButton
        '
        Me.CalButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.CalButton.FlatAppearance.BorderSize = 0
        Me.CalButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CalButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CalButton.Location = New System.Drawing.Point(214, 213)
        Me.CalButton.Name = "CalButton"
        Me.CalButton.Size = New System.Drawing.Size(99, 23)
        Me.CalButton.TabIndex = 127
        Me.CalButton.Text = "Set Calibr."
        Me.CalButton.UseVisualStyleBackColor = False
        '
        'TextCapac1
        '
        Me.TextCapac1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextCapac1.Location = New System.Drawing.Point(46, 20)
        Me.TextCapac1.Name = "TextCapac1"
        Me.TextCapac1.Size = New System.Drawing.Size(105, 22)
        Me.TextCapac1.TabIndex = 96
        Me.TextCapac1.Text = "0"
        Me.TextCapac1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(63, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(69, 16)
        Me.Label7.TabIndex = 92
        Me.Label7.Text = "Capacity"
        '
        'SaveCal
        '
        Me.SaveCal.BackColor = System.Drawing.Color.FromArgb(CType(CType(175, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.SaveCal.Controls.Add(Me.FineButton)
        Me.SaveCal.Controls.Add(Me.SalvaButton)
        Me.SaveCal.Controls.Add(Me.Label14)
        Me.SaveCal.Controls.Add(Me.Label10)
        Me.SaveCal.ForeColor = System.Drawing.Color.White
        Me.SaveCal.Location = New System.Drawing.Point(4, 25)
        Me.SaveCal.Name = "SaveCal"
        Me.SaveCal.Size = New System.Drawing.Size(416, 239)
        Me.SaveCal.TabIndex = 2
        Me.SaveCal.Text = "Save Config."
        '
        'FineButton
        '
        Me.FineButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.FineButton.FlatAppearance.BorderSize = 0
        Me.FineButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FineButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FineButton.Location = New System.Drawing.Point(274, 173)
        Me.FineButton.Name = "FineButton"
        Me.FineButton.Size = New System.Drawing.Size(111, 54)
        Me.FineButton.TabIndex = 131
        Me.FineButton.Text = "End"
        Me.FineButton.UseVisualStyleBackColor = False
        '
        'SalvaButton
        '
        Me.SalvaButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.SalvaButton.FlatAppearance.BorderSize = 0
        Me.SalvaButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SalvaButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SalvaButton.Location = New System.Drawing.Point(19, 173)
        Me.SalvaButton.Name = "SalvaButton"
        Me.SalvaButton.Size = New System.Drawing.Size(111, 54)
        Me.SalvaButton.TabIndex = 130
        Me.SalvaButton.Text = "Save to File"
        Me.SalvaButton.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.AutoEllipsis = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(3, 57)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(410, 113)
        Me.Label14.TabIndex = 129
        Me.Label14.Text = resources.GetString("Label14.Text")
        '
        'Label10
        '
        Me.Label10.AutoEllipsis = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(3, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(410, 49)
        Me.Label10.TabIndex = 128
        Me.Label10.Text = "End of configuration: press ""End"" button to save current configuration " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in the board mem" & _
            "ory and close configuration procedure."
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel3.ColumnCount = 3
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 32.38938!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.22124!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 32.38938!))
        Me.TableLayoutPanel3.Controls.Add(Me.Weight1, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Weight2, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Peso2, 2, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.PesoTotale, 1, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.Weight3, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Weight4, 2, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Peso4, 2, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.Weight5, 0, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.Weight6, 2, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.Peso8, 2, 9)
        Me.TableLayoutPanel3.Controls.Add(Me.Weight8, 2, 8)
        Me.TableLayoutPanel3.Controls.Add(Me.Peso7, 0, 9)
        Me.TableLayoutPanel3.Controls.Add(Me.Peso5, 0, 7)
        Me.TableLayoutPanel3.Controls.Add(Me.Weight7, 0, 8)
        Me.TableLayoutPanel3.Controls.Add(Me.Peso6, 2, 7)
        Me.TableLayoutPanel3.Controls.Add(Me.Peso1, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Peso3, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.WeightTot, 1, 4)
        Me.TableLayoutPanel3.ForeColor = System.Drawing.Color.White
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 41)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 10
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.71464!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.39206!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.962779!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.88834!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.597701!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 13.21839!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.24501!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.698006!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.52991!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(569, 341)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.TableLayoutPanel5.ColumnCount = 4
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.2232!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.03515!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 57.99649!))
        Me.TableLayoutPanel5.Controls.Add(Me.ComboBoxVisual, 2, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label18, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.JBOX, 3, 0)
        Me.TableLayoutPanel5.ForeColor = System.Drawing.Color.White
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(569, 32)
        Me.TableLayoutPanel5.TabIndex = 1
        '
        'DelayButton
        '
        Me.DelayButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.DelayButton.FlatAppearance.BorderSize = 0
        Me.DelayButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DelayButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DelayButton.Location = New System.Drawing.Point(193, 110)
        Me.DelayButton.Name = "DelayButton"
        Me.DelayButton.Size = New System.Drawing.Size(75, 22)
        Me.DelayButton.TabIndex = 36
        Me.DelayButton.Text = "Set Delay"
        Me.DelayButton.UseVisualStyleBackColor = False
        '
        'Ritardo
        '
        Me.Ritardo.AutoSize = True
        Me.Ritardo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ritardo.ForeColor = System.Drawing.Color.White
        Me.Ritardo.Location = New System.Drawing.Point(8, 114)
        Me.Ritardo.Name = "Ritardo"
        Me.Ritardo.Size = New System.Drawing.Size(53, 16)
        Me.Ritardo.TabIndex = 34
        Me.Ritardo.Text = "Delay:"
        '
        'ValDivButton
        '
        Me.ValDivButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.ValDivButton.FlatAppearance.BorderSize = 0
        Me.ValDivButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ValDivButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValDivButton.Location = New System.Drawing.Point(193, 84)
        Me.ValDivButton.Name = "ValDivButton"
        Me.ValDivButton.Size = New System.Drawing.Size(75, 22)
        Me.ValDivButton.TabIndex = 33
        Me.ValDivButton.Text = "Set Div"
        Me.ValDivButton.UseVisualStyleBackColor = False
        Me.ValDivButton.Visible = False
        '
        'ComboBoxVD
        '
        Me.ComboBoxVD.Enabled = False
        Me.ComboBoxVD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxVD.ForeColor = System.Drawing.Color.Black
        Me.ComboBoxVD.FormattingEnabled = True
        Me.ComboBoxVD.Location = New System.Drawing.Point(111, 83)
        Me.ComboBoxVD.Name = "ComboBoxVD"
        Me.ComboBoxVD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBoxVD.Size = New System.Drawing.Size(75, 24)
        Me.ComboBoxVD.TabIndex = 32
        '
        'TextBoxDelay
        '
        Me.TextBoxDelay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDelay.ForeColor = System.Drawing.Color.Black
        Me.TextBoxDelay.Location = New System.Drawing.Point(111, 111)
        Me.TextBoxDelay.Name = "TextBoxDelay"
        Me.TextBoxDelay.Size = New System.Drawing.Size(75, 22)
        Me.TextBoxDelay.TabIndex = 35
        Me.TextBoxDelay.TabStop = False
        Me.TextBoxDelay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ValDiv
        '
        Me.ValDiv.AutoSize = True
        Me.ValDiv.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValDiv.ForeColor = System.Drawing.Color.White
        Me.ValDiv.Location = New System.Drawing.Point(8, 87)
        Me.ValDiv.Name = "ValDiv"
        Me.ValDiv.Size = New System.Drawing.Size(68, 16)
        Me.ValDiv.TabIndex = 31
        Me.ValDiv.Text = "Division:"
        '
        'FilterButton
        '
        Me.FilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.FilterButton.FlatAppearance.BorderSize = 0
        Me.FilterButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FilterButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterButton.Location = New System.Drawing.Point(193, 58)
        Me.FilterButton.Name = "FilterButton"
        Me.FilterButton.Size = New System.Drawing.Size(75, 22)
        Me.FilterButton.TabIndex = 30
        Me.FilterButton.Text = "Set Filter"
        Me.FilterButton.UseVisualStyleBackColor = False
        Me.FilterButton.Visible = False
        '
        'TextBoxFilter
        '
        Me.TextBoxFilter.BackColor = System.Drawing.Color.White
        Me.TextBoxFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxFilter.ForeColor = System.Drawing.Color.Black
        Me.TextBoxFilter.Location = New System.Drawing.Point(111, 58)
        Me.TextBoxFilter.Name = "TextBoxFilter"
        Me.TextBoxFilter.ReadOnly = True
        Me.TextBoxFilter.Size = New System.Drawing.Size(75, 22)
        Me.TextBoxFilter.TabIndex = 29
        Me.TextBoxFilter.TabStop = False
        Me.TextBoxFilter.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Filtro
        '
        Me.Filtro.AutoSize = True
        Me.Filtro.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Filtro.ForeColor = System.Drawing.Color.White
        Me.Filtro.Location = New System.Drawing.Point(8, 61)
        Me.Filtro.Name = "Filtro"
        Me.Filtro.Size = New System.Drawing.Size(96, 16)
        Me.Filtro.TabIndex = 28
        Me.Filtro.Text = "Digital Filter:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(8, 140)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(70, 16)
        Me.Label16.TabIndex = 37
        Me.Label16.Text = "Address:"
        '
        'TextBoxAddr
        '
        Me.TextBoxAddr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxAddr.ForeColor = System.Drawing.Color.Black
        Me.TextBoxAddr.Location = New System.Drawing.Point(111, 137)
        Me.TextBoxAddr.Name = "TextBoxAddr"
        Me.TextBoxAddr.Size = New System.Drawing.Size(75, 22)
        Me.TextBoxAddr.TabIndex = 38
        Me.TextBoxAddr.TabStop = False
        Me.TextBoxAddr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SetAddress
        '
        Me.SetAddress.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.SetAddress.FlatAppearance.BorderSize = 0
        Me.SetAddress.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SetAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetAddress.Location = New System.Drawing.Point(193, 137)
        Me.SetAddress.Name = "SetAddress"
        Me.SetAddress.Size = New System.Drawing.Size(75, 22)
        Me.SetAddress.TabIndex = 39
        Me.SetAddress.Text = "Set Addr"
        Me.SetAddress.UseVisualStyleBackColor = False
        '
        'RateButton
        '
        Me.RateButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.RateButton.FlatAppearance.BorderSize = 0
        Me.RateButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RateButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RateButton.Location = New System.Drawing.Point(193, 32)
        Me.RateButton.Name = "RateButton"
        Me.RateButton.Size = New System.Drawing.Size(75, 22)
        Me.RateButton.TabIndex = 27
        Me.RateButton.Text = "Set Rate"
        Me.RateButton.UseVisualStyleBackColor = False
        Me.RateButton.Visible = False
        '
        'ComboBoxRate
        '
        Me.ComboBoxRate.Enabled = False
        Me.ComboBoxRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxRate.ForeColor = System.Drawing.Color.Black
        Me.ComboBoxRate.FormattingEnabled = True
        Me.ComboBoxRate.Location = New System.Drawing.Point(111, 31)
        Me.ComboBoxRate.Name = "ComboBoxRate"
        Me.ComboBoxRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBoxRate.Size = New System.Drawing.Size(75, 24)
        Me.ComboBoxRate.TabIndex = 26
        Me.ComboBoxRate.TabStop = False
        Me.ComboBoxRate.Text = "50 Hz"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(8, 167)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(91, 16)
        Me.Label17.TabIndex = 40
        Me.Label17.Text = "Baud Com2:"
        Me.Label17.Visible = False
        '
        'Output
        '
        Me.Output.AutoSize = True
        Me.Output.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Output.ForeColor = System.Drawing.Color.White
        Me.Output.Location = New System.Drawing.Point(8, 35)
        Me.Output.Name = "Output"
        Me.Output.Size = New System.Drawing.Size(93, 16)
        Me.Output.TabIndex = 25
        Me.Output.Text = "Output Rate:"
        '
        'ComboBaud
        '
        Me.ComboBaud.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBaud.ForeColor = System.Drawing.Color.Black
        Me.ComboBaud.FormattingEnabled = True
        Me.ComboBaud.Location = New System.Drawing.Point(111, 163)
        Me.ComboBaud.Name = "ComboBaud"
        Me.ComboBaud.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBaud.Size = New System.Drawing.Size(75, 24)
        Me.ComboBaud.TabIndex = 41
        Me.ComboBaud.Visible = False
        '
        'SetBaud
        '
        Me.SetBaud.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.SetBaud.FlatAppearance.BorderSize = 0
        Me.SetBaud.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SetBaud.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetBaud.Location = New System.Drawing.Point(193, 163)
        Me.SetBaud.Name = "SetBaud"
        Me.SetBaud.Size = New System.Drawing.Size(75, 22)
        Me.SetBaud.TabIndex = 42
        Me.SetBaud.Text = "Set Baud"
        Me.SetBaud.UseVisualStyleBackColor = False
        Me.SetBaud.Visible = False
        '
        'SetChButton
        '
        Me.SetChButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.SetChButton.FlatAppearance.BorderSize = 0
        Me.SetChButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SetChButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetChButton.Location = New System.Drawing.Point(193, 6)
        Me.SetChButton.Name = "SetChButton"
        Me.SetChButton.Size = New System.Drawing.Size(75, 22)
        Me.SetChButton.TabIndex = 24
        Me.SetChButton.Text = "Set Chan."
        Me.SetChButton.UseVisualStyleBackColor = False
        Me.SetChButton.Visible = False
        '
        'TextChannel
        '
        Me.TextChannel.BackColor = System.Drawing.Color.White
        Me.TextChannel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextChannel.ForeColor = System.Drawing.Color.Black
        Me.TextChannel.Location = New System.Drawing.Point(111, 6)
        Me.TextChannel.Name = "TextChannel"
        Me.TextChannel.ReadOnly = True
        Me.TextChannel.Size = New System.Drawing.Size(75, 22)
        Me.TextChannel.TabIndex = 23
        Me.TextChannel.TabStop = False
        Me.TextChannel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DisconnectButton
        '
        Me.DisconnectButton.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DisconnectButton.AutoSize = True
        Me.DisconnectButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.DisconnectButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.DisconnectButton.FlatAppearance.BorderSize = 0
        Me.DisconnectButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DisconnectButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DisconnectButton.ForeColor = System.Drawing.Color.White
        Me.DisconnectButton.Location = New System.Drawing.Point(3, 181)
        Me.DisconnectButton.Name = "DisconnectButton"
        Me.DisconnectButton.Size = New System.Drawing.Size(184, 84)
        Me.DisconnectButton.TabIndex = 75
        Me.DisconnectButton.Text = "Disconnect"
        Me.DisconnectButton.UseVisualStyleBackColor = False
        '
        'SaveButton
        '
        Me.SaveButton.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SaveButton.AutoSize = True
        Me.SaveButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.SaveButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.SaveButton.FlatAppearance.BorderSize = 0
        Me.SaveButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SaveButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.ForeColor = System.Drawing.Color.White
        Me.SaveButton.Location = New System.Drawing.Point(383, 3)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(186, 83)
        Me.SaveButton.TabIndex = 76
        Me.SaveButton.Text = "Save Data"
        Me.SaveButton.UseVisualStyleBackColor = False
        '
        'EscButton
        '
        Me.EscButton.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EscButton.AutoSize = True
        Me.EscButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.EscButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.EscButton.FlatAppearance.BorderSize = 0
        Me.EscButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.EscButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EscButton.ForeColor = System.Drawing.Color.White
        Me.EscButton.Location = New System.Drawing.Point(193, 181)
        Me.EscButton.Name = "EscButton"
        Me.EscButton.Size = New System.Drawing.Size(184, 84)
        Me.EscButton.TabIndex = 81
        Me.EscButton.Text = "Exit without Save"
        Me.EscButton.UseVisualStyleBackColor = False
        '
        'BootButton
        '
        Me.BootButton.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BootButton.AutoSize = True
        Me.BootButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BootButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.BootButton.FlatAppearance.BorderSize = 0
        Me.BootButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BootButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BootButton.ForeColor = System.Drawing.Color.White
        Me.BootButton.Location = New System.Drawing.Point(3, 92)
        Me.BootButton.Name = "BootButton"
        Me.BootButton.Size = New System.Drawing.Size(184, 83)
        Me.BootButton.TabIndex = 79
        Me.BootButton.Text = "Boot"
        Me.BootButton.UseVisualStyleBackColor = False
        '
        'LoadButton
        '
        Me.LoadButton.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LoadButton.AutoSize = True
        Me.LoadButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.LoadButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.LoadButton.FlatAppearance.BorderSize = 0
        Me.LoadButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LoadButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoadButton.ForeColor = System.Drawing.Color.White
        Me.LoadButton.Location = New System.Drawing.Point(193, 3)
        Me.LoadButton.Name = "LoadButton"
        Me.LoadButton.Size = New System.Drawing.Size(184, 83)
        Me.LoadButton.TabIndex = 78
        Me.LoadButton.Text = "Load Saved Setting"
        Me.LoadButton.UseVisualStyleBackColor = False
        '
        'ZeroFSButt
        '
        Me.ZeroFSButt.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ZeroFSButt.AutoSize = True
        Me.ZeroFSButt.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ZeroFSButt.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.ZeroFSButt.FlatAppearance.BorderSize = 0
        Me.ZeroFSButt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ZeroFSButt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ZeroFSButt.ForeColor = System.Drawing.Color.White
        Me.ZeroFSButt.Location = New System.Drawing.Point(383, 92)
        Me.ZeroFSButt.Name = "ZeroFSButt"
        Me.ZeroFSButt.Size = New System.Drawing.Size(186, 83)
        Me.ZeroFSButt.TabIndex = 82
        Me.ZeroFSButt.TabStop = False
        Me.ZeroFSButt.Text = "Enable Save Zero-FS"
        Me.ZeroFSButt.UseVisualStyleBackColor = False
        Me.ZeroFSButt.Visible = False
        '
        'EnableButton
        '
        Me.EnableButton.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnableButton.AutoSize = True
        Me.EnableButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.EnableButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.EnableButton.FlatAppearance.BorderSize = 0
        Me.EnableButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.EnableButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EnableButton.ForeColor = System.Drawing.Color.White
        Me.EnableButton.Location = New System.Drawing.Point(193, 92)
        Me.EnableButton.Name = "EnableButton"
        Me.EnableButton.Size = New System.Drawing.Size(184, 83)
        Me.EnableButton.TabIndex = 77
        Me.EnableButton.Text = "Enable " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Setting Pannel"
        Me.EnableButton.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.TableLayoutPanel4.ColumnCount = 3
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel4.Controls.Add(Me.TextBoxMem, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.EnableButton, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.ZeroFSButt, 2, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.LoadButton, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.BootButton, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.DisconnectButton, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.SaveButton, 2, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.SaveEscButton, 2, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.EscButton, 1, 2)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 388)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 3
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(572, 268)
        Me.TableLayoutPanel4.TabIndex = 45
        '
        'TextBoxMem
        '
        Me.TextBoxMem.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxMem.BackColor = System.Drawing.Color.White
        Me.TextBoxMem.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxMem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.TextBoxMem.Location = New System.Drawing.Point(3, 3)
        Me.TextBoxMem.Multiline = True
        Me.TextBoxMem.Name = "TextBoxMem"
        Me.TextBoxMem.Size = New System.Drawing.Size(184, 83)
        Me.TextBoxMem.TabIndex = 93
        Me.TextBoxMem.Text = "Memorizzazioni Eseguite:"
        '
        'SaveEscButton
        '
        Me.SaveEscButton.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SaveEscButton.AutoSize = True
        Me.SaveEscButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.SaveEscButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.SaveEscButton.FlatAppearance.BorderSize = 0
        Me.SaveEscButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SaveEscButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveEscButton.ForeColor = System.Drawing.Color.White
        Me.SaveEscButton.Location = New System.Drawing.Point(383, 181)
        Me.SaveEscButton.Name = "SaveEscButton"
        Me.SaveEscButton.Size = New System.Drawing.Size(186, 84)
        Me.SaveEscButton.TabIndex = 94
        Me.SaveEscButton.Text = "Save and Exit"
        Me.SaveEscButton.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(175, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 46.04839!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 34.19355!))
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel3, 0, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel5, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel4, 0, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.PanelSettings, 1, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.TabTaratura, 1, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.Version, 1, 0)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(0, 23)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 3
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.766313!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 52.65554!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 41.57815!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(1008, 659)
        Me.TableLayoutPanel6.TabIndex = 55
        '
        'PanelSettings
        '
        Me.PanelSettings.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelSettings.AutoScroll = True
        Me.PanelSettings.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PanelSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(175, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.PanelSettings.Controls.Add(Me.SetFormat)
        Me.PanelSettings.Controls.Add(Me.ComboFormat)
        Me.PanelSettings.Controls.Add(Me.Label15)
        Me.PanelSettings.Controls.Add(Me.SetPDT404)
        Me.PanelSettings.Controls.Add(Me.ComboBoxCmp)
        Me.PanelSettings.Controls.Add(Me.Compatibilita)
        Me.PanelSettings.Controls.Add(Me.PanelEthernet)
        Me.PanelSettings.Controls.Add(Me.SetBaud)
        Me.PanelSettings.Controls.Add(Me.SetChButton)
        Me.PanelSettings.Controls.Add(Me.ComboBaud)
        Me.PanelSettings.Controls.Add(Me.SetAddress)
        Me.PanelSettings.Controls.Add(Me.ComboBoxRate)
        Me.PanelSettings.Controls.Add(Me.Label17)
        Me.PanelSettings.Controls.Add(Me.TextBoxAddr)
        Me.PanelSettings.Controls.Add(Me.Output)
        Me.PanelSettings.Controls.Add(Me.Label16)
        Me.PanelSettings.Controls.Add(Me.Canale)
        Me.PanelSettings.Controls.Add(Me.DelayButton)
        Me.PanelSettings.Controls.Add(Me.TextBoxDelay)
        Me.PanelSettings.Controls.Add(Me.ValDiv)
        Me.PanelSettings.Controls.Add(Me.Ritardo)
        Me.PanelSettings.Controls.Add(Me.ValDivButton)
        Me.PanelSettings.Controls.Add(Me.ComboBoxVD)
        Me.PanelSettings.Controls.Add(Me.TextBoxFilter)
        Me.PanelSettings.Controls.Add(Me.Filtro)
        Me.PanelSettings.Controls.Add(Me.PanelDim)
        Me.PanelSettings.Controls.Add(Me.FilterButton)
        Me.PanelSettings.Controls.Add(Me.RateButton)
        Me.PanelSettings.Controls.Add(Me.TextChannel)
        Me.PanelSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelSettings.ForeColor = System.Drawing.Color.White
        Me.PanelSettings.Location = New System.Drawing.Point(581, 41)
        Me.PanelSettings.Name = "PanelSettings"
        Me.PanelSettings.Size = New System.Drawing.Size(424, 341)
        Me.PanelSettings.TabIndex = 84
        '
        'SetFormat
        '
        Me.SetFormat.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.SetFormat.FlatAppearance.BorderSize = 0
        Me.SetFormat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SetFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetFormat.Location = New System.Drawing.Point(318, 162)
        Me.SetFormat.Name = "SetFormat"
        Me.SetFormat.Size = New System.Drawing.Size(75, 22)
        Me.SetFormat.TabIndex = 116
        Me.SetFormat.Text = "Set Baud"
        Me.SetFormat.UseVisualStyleBackColor = False
        Me.SetFormat.Visible = False
        '
        'ComboFormat
        '
        Me.ComboFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboFormat.ForeColor = System.Drawing.Color.Black
        Me.ComboFormat.FormattingEnabled = True
        Me.ComboFormat.Location = New System.Drawing.Point(318, 132)
        Me.ComboFormat.Name = "ComboFormat"
        Me.ComboFormat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboFormat.Size = New System.Drawing.Size(75, 24)
        Me.ComboFormat.TabIndex = 115
        Me.ComboFormat.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(315, 113)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(99, 16)
        Me.Label15.TabIndex = 114
        Me.Label15.Text = "Format Com2"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label15.Visible = False
        '
        'SetPDT404
        '
        Me.SetPDT404.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.SetPDT404.FlatAppearance.BorderSize = 0
        Me.SetPDT404.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SetPDT404.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetPDT404.Location = New System.Drawing.Point(318, 58)
        Me.SetPDT404.Name = "SetPDT404"
        Me.SetPDT404.Size = New System.Drawing.Size(75, 22)
        Me.SetPDT404.TabIndex = 113
        Me.SetPDT404.Text = "Set Baud"
        Me.SetPDT404.UseVisualStyleBackColor = False
        Me.SetPDT404.Visible = False
        '
        'ComboBoxCmp
        '
        Me.ComboBoxCmp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxCmp.ForeColor = System.Drawing.Color.Black
        Me.ComboBoxCmp.FormattingEnabled = True
        Me.ComboBoxCmp.Location = New System.Drawing.Point(318, 28)
        Me.ComboBoxCmp.Name = "ComboBoxCmp"
        Me.ComboBoxCmp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBoxCmp.Size = New System.Drawing.Size(75, 24)
        Me.ComboBoxCmp.TabIndex = 112
        Me.ComboBoxCmp.Visible = False
        '
        'Compatibilita
        '
        Me.Compatibilita.AutoSize = True
        Me.Compatibilita.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Compatibilita.ForeColor = System.Drawing.Color.White
        Me.Compatibilita.Location = New System.Drawing.Point(315, 9)
        Me.Compatibilita.Name = "Compatibilita"
        Me.Compatibilita.Size = New System.Drawing.Size(98, 16)
        Me.Compatibilita.TabIndex = 111
        Me.Compatibilita.Text = "Compatibility"
        Me.Compatibilita.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Compatibilita.Visible = False
        '
        'PanelEthernet
        '
        Me.PanelEthernet.Controls.Add(Me.Butt_ProgIP)
        Me.PanelEthernet.Controls.Add(Me.Address_IP)
        Me.PanelEthernet.Controls.Add(Me.BoxIP1)
        Me.PanelEthernet.Controls.Add(Me.BoxIP2)
        Me.PanelEthernet.Controls.Add(Me.BoxIP3)
        Me.PanelEthernet.Controls.Add(Me.BoxIP4)
        Me.PanelEthernet.Controls.Add(Me.Subnet)
        Me.PanelEthernet.Controls.Add(Me.BoxMusk1)
        Me.PanelEthernet.Controls.Add(Me.BoxMusk2)
        Me.PanelEthernet.Controls.Add(Me.BoxMusk3)
        Me.PanelEthernet.Controls.Add(Me.BoxMusk4)
        Me.PanelEthernet.Controls.Add(Me.Butt_ReadIP)
        Me.PanelEthernet.Location = New System.Drawing.Point(3, 191)
        Me.PanelEthernet.Name = "PanelEthernet"
        Me.PanelEthernet.Size = New System.Drawing.Size(413, 72)
        Me.PanelEthernet.TabIndex = 110
        Me.PanelEthernet.Visible = False
        '
        'Butt_ProgIP
        '
        Me.Butt_ProgIP.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Butt_ProgIP.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.Butt_ProgIP.FlatAppearance.BorderSize = 0
        Me.Butt_ProgIP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Butt_ProgIP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.7!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Butt_ProgIP.Location = New System.Drawing.Point(306, 40)
        Me.Butt_ProgIP.Name = "Butt_ProgIP"
        Me.Butt_ProgIP.Size = New System.Drawing.Size(82, 25)
        Me.Butt_ProgIP.TabIndex = 106
        Me.Butt_ProgIP.Text = "Program"
        Me.Butt_ProgIP.UseVisualStyleBackColor = False
        '
        'Address_IP
        '
        Me.Address_IP.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Address_IP.AutoSize = True
        Me.Address_IP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Address_IP.ForeColor = System.Drawing.Color.White
        Me.Address_IP.Location = New System.Drawing.Point(49, 14)
        Me.Address_IP.Name = "Address_IP"
        Me.Address_IP.Size = New System.Drawing.Size(88, 16)
        Me.Address_IP.TabIndex = 85
        Me.Address_IP.Text = "IP Address:"
        Me.Address_IP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BoxIP1
        '
        Me.BoxIP1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.BoxIP1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxIP1.ForeColor = System.Drawing.Color.Black
        Me.BoxIP1.Location = New System.Drawing.Point(138, 11)
        Me.BoxIP1.Name = "BoxIP1"
        Me.BoxIP1.Size = New System.Drawing.Size(34, 22)
        Me.BoxIP1.TabIndex = 91
        Me.BoxIP1.Text = "xxx"
        Me.BoxIP1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BoxIP2
        '
        Me.BoxIP2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.BoxIP2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxIP2.ForeColor = System.Drawing.Color.Black
        Me.BoxIP2.Location = New System.Drawing.Point(177, 11)
        Me.BoxIP2.Name = "BoxIP2"
        Me.BoxIP2.Size = New System.Drawing.Size(34, 22)
        Me.BoxIP2.TabIndex = 92
        Me.BoxIP2.Text = "xxx"
        Me.BoxIP2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BoxIP3
        '
        Me.BoxIP3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.BoxIP3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxIP3.ForeColor = System.Drawing.Color.Black
        Me.BoxIP3.Location = New System.Drawing.Point(216, 11)
        Me.BoxIP3.Name = "BoxIP3"
        Me.BoxIP3.Size = New System.Drawing.Size(34, 22)
        Me.BoxIP3.TabIndex = 93
        Me.BoxIP3.Text = "xxx"
        Me.BoxIP3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BoxIP4
        '
        Me.BoxIP4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.BoxIP4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxIP4.ForeColor = System.Drawing.Color.Black
        Me.BoxIP4.Location = New System.Drawing.Point(255, 11)
        Me.BoxIP4.Name = "BoxIP4"
        Me.BoxIP4.Size = New System.Drawing.Size(34, 22)
        Me.BoxIP4.TabIndex = 94
        Me.BoxIP4.Text = "xxx"
        Me.BoxIP4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Subnet
        '
        Me.Subnet.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Subnet.AutoSize = True
        Me.Subnet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Subnet.ForeColor = System.Drawing.Color.White
        Me.Subnet.Location = New System.Drawing.Point(72, 43)
        Me.Subnet.Name = "Subnet"
        Me.Subnet.Size = New System.Drawing.Size(60, 16)
        Me.Subnet.TabIndex = 98
        Me.Subnet.Text = "Subnet:"
        Me.Subnet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BoxMusk1
        '
        Me.BoxMusk1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.BoxMusk1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxMusk1.ForeColor = System.Drawing.Color.Black
        Me.BoxMusk1.Location = New System.Drawing.Point(138, 39)
        Me.BoxMusk1.Name = "BoxMusk1"
        Me.BoxMusk1.Size = New System.Drawing.Size(34, 22)
        Me.BoxMusk1.TabIndex = 99
        Me.BoxMusk1.Text = "xxx"
        Me.BoxMusk1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BoxMusk2
        '
        Me.BoxMusk2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.BoxMusk2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxMusk2.ForeColor = System.Drawing.Color.Black
        Me.BoxMusk2.Location = New System.Drawing.Point(177, 39)
        Me.BoxMusk2.Name = "BoxMusk2"
        Me.BoxMusk2.Size = New System.Drawing.Size(34, 22)
        Me.BoxMusk2.TabIndex = 100
        Me.BoxMusk2.Text = "xxx"
        Me.BoxMusk2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BoxMusk3
        '
        Me.BoxMusk3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.BoxMusk3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxMusk3.ForeColor = System.Drawing.Color.Black
        Me.BoxMusk3.Location = New System.Drawing.Point(215, 39)
        Me.BoxMusk3.Name = "BoxMusk3"
        Me.BoxMusk3.Size = New System.Drawing.Size(34, 22)
        Me.BoxMusk3.TabIndex = 101
        Me.BoxMusk3.Text = "xxx"
        Me.BoxMusk3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BoxMusk4
        '
        Me.BoxMusk4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.BoxMusk4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxMusk4.ForeColor = System.Drawing.Color.Black
        Me.BoxMusk4.Location = New System.Drawing.Point(255, 39)
        Me.BoxMusk4.Name = "BoxMusk4"
        Me.BoxMusk4.Size = New System.Drawing.Size(34, 22)
        Me.BoxMusk4.TabIndex = 102
        Me.BoxMusk4.Text = "xxx"
        Me.BoxMusk4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Butt_ReadIP
        '
        Me.Butt_ReadIP.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Butt_ReadIP.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.Butt_ReadIP.FlatAppearance.BorderSize = 0
        Me.Butt_ReadIP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Butt_ReadIP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.7!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Butt_ReadIP.Location = New System.Drawing.Point(306, 7)
        Me.Butt_ReadIP.Name = "Butt_ReadIP"
        Me.Butt_ReadIP.Size = New System.Drawing.Size(82, 25)
        Me.Butt_ReadIP.TabIndex = 107
        Me.Butt_ReadIP.Text = "Read"
        Me.Butt_ReadIP.UseVisualStyleBackColor = False
        '
        'Canale
        '
        Me.Canale.AutoSize = True
        Me.Canale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Canale.ForeColor = System.Drawing.Color.White
        Me.Canale.Location = New System.Drawing.Point(8, 9)
        Me.Canale.Name = "Canale"
        Me.Canale.Size = New System.Drawing.Size(76, 16)
        Me.Canale.TabIndex = 109
        Me.Canale.Text = "Channels:"
        Me.Canale.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelDim
        '
        Me.PanelDim.Controls.Add(Me.Butt_Read_Area)
        Me.PanelDim.Controls.Add(Me.Label25)
        Me.PanelDim.Controls.Add(Me.Butt_Prog_Area)
        Me.PanelDim.Controls.Add(Me.ComboOUT_Area)
        Me.PanelDim.Controls.Add(Me.ComboIN_Area)
        Me.PanelDim.Controls.Add(Me.Lab_Output)
        Me.PanelDim.Controls.Add(Me.Lab_Input)
        Me.PanelDim.Location = New System.Drawing.Point(3, 265)
        Me.PanelDim.Name = "PanelDim"
        Me.PanelDim.Size = New System.Drawing.Size(416, 76)
        Me.PanelDim.TabIndex = 108
        Me.PanelDim.Visible = False
        '
        'Butt_Read_Area
        '
        Me.Butt_Read_Area.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Butt_Read_Area.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.Butt_Read_Area.FlatAppearance.BorderSize = 0
        Me.Butt_Read_Area.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Butt_Read_Area.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.7!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Butt_Read_Area.Location = New System.Drawing.Point(306, 8)
        Me.Butt_Read_Area.Name = "Butt_Read_Area"
        Me.Butt_Read_Area.Size = New System.Drawing.Size(82, 25)
        Me.Butt_Read_Area.TabIndex = 109
        Me.Butt_Read_Area.Text = "Read"
        Me.Butt_Read_Area.UseVisualStyleBackColor = False
        '
        'Label25
        '
        Me.Label25.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(76, 10)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(192, 16)
        Me.Label25.TabIndex = 108
        Me.Label25.Text = "DATA AREA DIMENSIONS"
        '
        'Butt_Prog_Area
        '
        Me.Butt_Prog_Area.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Butt_Prog_Area.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.Butt_Prog_Area.FlatAppearance.BorderSize = 0
        Me.Butt_Prog_Area.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Butt_Prog_Area.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.7!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Butt_Prog_Area.Location = New System.Drawing.Point(306, 44)
        Me.Butt_Prog_Area.Name = "Butt_Prog_Area"
        Me.Butt_Prog_Area.Size = New System.Drawing.Size(82, 25)
        Me.Butt_Prog_Area.TabIndex = 107
        Me.Butt_Prog_Area.Text = "Program"
        Me.Butt_Prog_Area.UseVisualStyleBackColor = False
        '
        'ComboOUT_Area
        '
        Me.ComboOUT_Area.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ComboOUT_Area.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboOUT_Area.ForeColor = System.Drawing.Color.Black
        Me.ComboOUT_Area.FormattingEnabled = True
        Me.ComboOUT_Area.Items.AddRange(New Object() {" 32", " 64", " 96", "128"})
        Me.ComboOUT_Area.Location = New System.Drawing.Point(218, 43)
        Me.ComboOUT_Area.Name = "ComboOUT_Area"
        Me.ComboOUT_Area.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboOUT_Area.Size = New System.Drawing.Size(54, 24)
        Me.ComboOUT_Area.TabIndex = 89
        '
        'ComboIN_Area
        '
        Me.ComboIN_Area.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ComboIN_Area.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboIN_Area.ForeColor = System.Drawing.Color.Black
        Me.ComboIN_Area.FormattingEnabled = True
        Me.ComboIN_Area.Items.AddRange(New Object() {" 32", " 64", " 96", "128"})
        Me.ComboIN_Area.Location = New System.Drawing.Point(76, 43)
        Me.ComboIN_Area.Name = "ComboIN_Area"
        Me.ComboIN_Area.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboIN_Area.Size = New System.Drawing.Size(54, 24)
        Me.ComboIN_Area.TabIndex = 88
        '
        'Lab_Output
        '
        Me.Lab_Output.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Lab_Output.AutoSize = True
        Me.Lab_Output.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Output.ForeColor = System.Drawing.Color.White
        Me.Lab_Output.Location = New System.Drawing.Point(146, 47)
        Me.Lab_Output.Name = "Lab_Output"
        Me.Lab_Output.Size = New System.Drawing.Size(71, 16)
        Me.Lab_Output.TabIndex = 87
        Me.Lab_Output.Text = "OUTPUT"
        '
        'Lab_Input
        '
        Me.Lab_Input.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Lab_Input.AutoSize = True
        Me.Lab_Input.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Input.ForeColor = System.Drawing.Color.White
        Me.Lab_Input.Location = New System.Drawing.Point(20, 47)
        Me.Lab_Input.Name = "Lab_Input"
        Me.Lab_Input.Size = New System.Drawing.Size(54, 16)
        Me.Lab_Input.TabIndex = 86
        Me.Lab_Input.Text = "INPUT"
        '
        'OpenFile
        '
        Me.OpenFile.FileName = "OpenFile"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1008, 24)
        Me.MenuStrip1.TabIndex = 56
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LinguaToolStripMenuItem, Me.ManualeToolStripMenuItem, Me.EsciToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'LinguaToolStripMenuItem
        '
        Me.LinguaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnglishToolStripMenuItem, Me.PolskiToolStripMenuItem})
        Me.LinguaToolStripMenuItem.Name = "LinguaToolStripMenuItem"
        Me.LinguaToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.LinguaToolStripMenuItem.Text = "language"
        '
        'EnglishToolStripMenuItem
        '
        Me.EnglishToolStripMenuItem.Name = "EnglishToolStripMenuItem"
        Me.EnglishToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.EnglishToolStripMenuItem.Text = "English"
        '
        'PolskiToolStripMenuItem
        '
        Me.PolskiToolStripMenuItem.Name = "PolskiToolStripMenuItem"
        Me.PolskiToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.PolskiToolStripMenuItem.Text = "Polski"
        '
        'ManualeToolStripMenuItem
        '
        Me.ManualeToolStripMenuItem.Name = "ManualeToolStripMenuItem"
        Me.ManualeToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ManualeToolStripMenuItem.Text = "Manual"
        Me.ManualeToolStripMenuItem.Visible = False
        '
        'EsciToolStripMenuItem
        '
        Me.EsciToolStripMenuItem.Name = "EsciToolStripMenuItem"
        Me.EsciToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.EsciToolStripMenuItem.Text = "Exit"
        '
        'CalibrationForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1008, 681)
        Me.Controls.Add(Me.TableLayoutPanel6)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "CalibrationForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "NBOX"
        Me.TabTaratura.ResumeLayout(False)
        Me.DeadCal.ResumeLayout(False)
        Me.DeadCal.PerformLayout()
        Me.Datasheet.ResumeLayout(False)
        Me.Datasheet.PerformLayout()
        Me.SaveCal.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.PanelSettings.ResumeLayout(False)
        Me.PanelSettings.PerformLayout()
        Me.PanelEthernet.ResumeLayout(False)
        Me.PanelEthernet.PerformLayout()
        Me.PanelDim.ResumeLayout(False)
        Me.PanelDim.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
