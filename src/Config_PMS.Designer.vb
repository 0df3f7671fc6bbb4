<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Config_PMS
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progetta Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Config_PMS))
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label_Anteprima = New System.Windows.Forms.TextBox()
        Me.Picture_Lang = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Pos_Text_MSG = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Chk_MSG = New System.Windows.Forms.CheckBox()
        Me.Pos_Msg = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Chk_Out = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Position_ChOut = New System.Windows.Forms.NumericUpDown()
        Me.TxT_Separator_Msg = New System.Windows.Forms.TextBox()
        Me.Chk_Lingua = New System.Windows.Forms.CheckBox()
        Me.Cbo_Brand = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Chk_Cognome = New System.Windows.Forms.CheckBox()
        Me.TxT_Pre_Str_Msg = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label_Lingua = New System.Windows.Forms.Label()
        Me.TxT_Separatore_CkOut = New System.Windows.Forms.TextBox()
        Me.Position_Lingua = New System.Windows.Forms.NumericUpDown()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label_Cognome = New System.Windows.Forms.Label()
        Me.TxT_PreString_Cout = New System.Windows.Forms.TextBox()
        Me.Position_Cognome = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Pos_Nome = New System.Windows.Forms.NumericUpDown()
        Me.Chk_IN = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Pos_Rooms = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Separatore_testo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxT_PreString = New System.Windows.Forms.TextBox()
        Me.ToolTip_info_checkin = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.Label_Error = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxT_File_Scambio = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Radio_Type_Separator1 = New System.Windows.Forms.RadioButton()
        Me.Radio_Type_Separator2 = New System.Windows.Forms.RadioButton()
        Me.Chk_storico = New System.Windows.Forms.CheckBox()
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox6.SuspendLayout()
        CType(Me.Picture_Lang, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pos_Text_MSG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pos_Msg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Position_ChOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Position_Lingua, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Position_Cognome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pos_Nome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pos_Rooms, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label_Anteprima)
        Me.GroupBox6.Controls.Add(Me.Picture_Lang)
        Me.GroupBox6.Controls.Add(Me.Label10)
        Me.GroupBox6.Controls.Add(Me.Pos_Text_MSG)
        Me.GroupBox6.Controls.Add(Me.Label9)
        Me.GroupBox6.Controls.Add(Me.Chk_MSG)
        Me.GroupBox6.Controls.Add(Me.Pos_Msg)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.Button4)
        Me.GroupBox6.Controls.Add(Me.Chk_Out)
        Me.GroupBox6.Controls.Add(Me.Label11)
        Me.GroupBox6.Controls.Add(Me.Position_ChOut)
        Me.GroupBox6.Controls.Add(Me.TxT_Separator_Msg)
        Me.GroupBox6.Controls.Add(Me.Chk_Lingua)
        Me.GroupBox6.Controls.Add(Me.Cbo_Brand)
        Me.GroupBox6.Controls.Add(Me.Label16)
        Me.GroupBox6.Controls.Add(Me.Label1)
        Me.GroupBox6.Controls.Add(Me.Chk_Cognome)
        Me.GroupBox6.Controls.Add(Me.TxT_Pre_Str_Msg)
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Controls.Add(Me.Label_Lingua)
        Me.GroupBox6.Controls.Add(Me.TxT_Separatore_CkOut)
        Me.GroupBox6.Controls.Add(Me.Position_Lingua)
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Controls.Add(Me.Label_Cognome)
        Me.GroupBox6.Controls.Add(Me.TxT_PreString_Cout)
        Me.GroupBox6.Controls.Add(Me.Position_Cognome)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me.Pos_Nome)
        Me.GroupBox6.Controls.Add(Me.Chk_IN)
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Controls.Add(Me.Pos_Rooms)
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Controls.Add(Me.Separatore_testo)
        Me.GroupBox6.Controls.Add(Me.Label2)
        Me.GroupBox6.Controls.Add(Me.TxT_PreString)
        Me.GroupBox6.Location = New System.Drawing.Point(12, 157)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Size = New System.Drawing.Size(987, 393)
        Me.GroupBox6.TabIndex = 115
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Configurazione connessione PMS  "
        '
        'Label_Anteprima
        '
        Me.Label_Anteprima.BackColor = System.Drawing.Color.Gainsboro
        Me.Label_Anteprima.Font = New System.Drawing.Font("Courier New", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Anteprima.Location = New System.Drawing.Point(21, 269)
        Me.Label_Anteprima.Multiline = True
        Me.Label_Anteprima.Name = "Label_Anteprima"
        Me.Label_Anteprima.ReadOnly = True
        Me.Label_Anteprima.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Label_Anteprima.Size = New System.Drawing.Size(955, 118)
        Me.Label_Anteprima.TabIndex = 154
        '
        'Picture_Lang
        '
        Me.Picture_Lang.Image = CType(resources.GetObject("Picture_Lang.Image"), System.Drawing.Image)
        Me.Picture_Lang.Location = New System.Drawing.Point(400, 149)
        Me.Picture_Lang.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Picture_Lang.Name = "Picture_Lang"
        Me.Picture_Lang.Size = New System.Drawing.Size(50, 34)
        Me.Picture_Lang.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Picture_Lang.TabIndex = 153
        Me.Picture_Lang.TabStop = False
        Me.ToolTip_info_checkin.SetToolTip(Me.Picture_Lang, "Change Language Code From PMS")
        Me.Picture_Lang.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(722, 86)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 17)
        Me.Label10.TabIndex = 152
        Me.Label10.Text = "Messaggio"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Pos_Text_MSG
        '
        Me.Pos_Text_MSG.Location = New System.Drawing.Point(826, 85)
        Me.Pos_Text_MSG.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Pos_Text_MSG.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.Pos_Text_MSG.Name = "Pos_Text_MSG"
        Me.Pos_Text_MSG.Size = New System.Drawing.Size(57, 22)
        Me.Pos_Text_MSG.TabIndex = 151
        Me.Pos_Text_MSG.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(722, 66)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(97, 17)
        Me.Label9.TabIndex = 134
        Me.Label9.Text = "Room number"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Chk_MSG
        '
        Me.Chk_MSG.AutoSize = True
        Me.Chk_MSG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_MSG.ForeColor = System.Drawing.Color.Navy
        Me.Chk_MSG.Location = New System.Drawing.Point(539, 14)
        Me.Chk_MSG.Margin = New System.Windows.Forms.Padding(4)
        Me.Chk_MSG.Name = "Chk_MSG"
        Me.Chk_MSG.Size = New System.Drawing.Size(137, 21)
        Me.Chk_MSG.TabIndex = 143
        Me.Chk_MSG.Text = "Invio Messaggi"
        Me.Chk_MSG.UseVisualStyleBackColor = True
        '
        'Pos_Msg
        '
        Me.Pos_Msg.Location = New System.Drawing.Point(826, 61)
        Me.Pos_Msg.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Pos_Msg.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.Pos_Msg.Name = "Pos_Msg"
        Me.Pos_Msg.Size = New System.Drawing.Size(57, 22)
        Me.Pos_Msg.TabIndex = 133
        Me.Pos_Msg.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(233, 200)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(97, 17)
        Me.Label12.TabIndex = 134
        Me.Label12.Text = "Room number"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button4
        '
        Me.Button4.AutoSize = True
        Me.Button4.Location = New System.Drawing.Point(754, 195)
        Me.Button4.Margin = New System.Windows.Forms.Padding(4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(56, 27)
        Me.Button4.TabIndex = 133
        Me.Button4.Text = "carica"
        Me.ToolTip_info_checkin.SetToolTip(Me.Button4, "Load from default PMS config")
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Chk_Out
        '
        Me.Chk_Out.AutoSize = True
        Me.Chk_Out.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Out.ForeColor = System.Drawing.Color.Navy
        Me.Chk_Out.Location = New System.Drawing.Point(50, 150)
        Me.Chk_Out.Margin = New System.Windows.Forms.Padding(4)
        Me.Chk_Out.Name = "Chk_Out"
        Me.Chk_Out.Size = New System.Drawing.Size(113, 21)
        Me.Chk_Out.TabIndex = 142
        Me.Chk_Out.Text = "Check-OUT"
        Me.Chk_Out.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(507, 92)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(129, 17)
        Me.Label11.TabIndex = 130
        Me.Label11.Text = "Separatore di testo"
        '
        'Position_ChOut
        '
        Me.Position_ChOut.Location = New System.Drawing.Point(337, 195)
        Me.Position_ChOut.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Position_ChOut.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.Position_ChOut.Name = "Position_ChOut"
        Me.Position_ChOut.Size = New System.Drawing.Size(57, 22)
        Me.Position_ChOut.TabIndex = 133
        Me.Position_ChOut.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxT_Separator_Msg
        '
        Me.TxT_Separator_Msg.Location = New System.Drawing.Point(510, 111)
        Me.TxT_Separator_Msg.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TxT_Separator_Msg.Name = "TxT_Separator_Msg"
        Me.TxT_Separator_Msg.Size = New System.Drawing.Size(169, 22)
        Me.TxT_Separator_Msg.TabIndex = 129
        Me.TxT_Separator_Msg.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Chk_Lingua
        '
        Me.Chk_Lingua.AutoSize = True
        Me.Chk_Lingua.Location = New System.Drawing.Point(400, 123)
        Me.Chk_Lingua.Margin = New System.Windows.Forms.Padding(4)
        Me.Chk_Lingua.Name = "Chk_Lingua"
        Me.Chk_Lingua.Size = New System.Drawing.Size(82, 21)
        Me.Chk_Lingua.TabIndex = 141
        Me.Chk_Lingua.Text = "Enabled"
        Me.Chk_Lingua.UseVisualStyleBackColor = True
        '
        'Cbo_Brand
        '
        Me.Cbo_Brand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cbo_Brand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cbo_Brand.FormattingEnabled = True
        Me.Cbo_Brand.Location = New System.Drawing.Point(508, 198)
        Me.Cbo_Brand.Margin = New System.Windows.Forms.Padding(4)
        Me.Cbo_Brand.Name = "Cbo_Brand"
        Me.Cbo_Brand.Size = New System.Drawing.Size(227, 25)
        Me.Cbo_Brand.TabIndex = 126
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(507, 42)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(173, 17)
        Me.Label16.TabIndex = 128
        Me.Label16.Text = "Pre-Stringa Idenditificativa"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(511, 178)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(138, 17)
        Me.Label1.TabIndex = 127
        Me.Label1.Text = "Carica data per PMS"
        '
        'Chk_Cognome
        '
        Me.Chk_Cognome.AutoSize = True
        Me.Chk_Cognome.Location = New System.Drawing.Point(400, 103)
        Me.Chk_Cognome.Margin = New System.Windows.Forms.Padding(4)
        Me.Chk_Cognome.Name = "Chk_Cognome"
        Me.Chk_Cognome.Size = New System.Drawing.Size(82, 21)
        Me.Chk_Cognome.TabIndex = 128
        Me.Chk_Cognome.Text = "Enabled"
        Me.Chk_Cognome.UseVisualStyleBackColor = True
        '
        'TxT_Pre_Str_Msg
        '
        Me.TxT_Pre_Str_Msg.Location = New System.Drawing.Point(510, 61)
        Me.TxT_Pre_Str_Msg.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TxT_Pre_Str_Msg.Name = "TxT_Pre_Str_Msg"
        Me.TxT_Pre_Str_Msg.Size = New System.Drawing.Size(169, 22)
        Me.TxT_Pre_Str_Msg.TabIndex = 114
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(18, 223)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(129, 17)
        Me.Label14.TabIndex = 130
        Me.Label14.Text = "Separatore di testo"
        '
        'Label_Lingua
        '
        Me.Label_Lingua.AutoSize = True
        Me.Label_Lingua.Enabled = False
        Me.Label_Lingua.Location = New System.Drawing.Point(255, 128)
        Me.Label_Lingua.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Lingua.Name = "Label_Lingua"
        Me.Label_Lingua.Size = New System.Drawing.Size(72, 17)
        Me.Label_Lingua.TabIndex = 140
        Me.Label_Lingua.Text = "Language"
        Me.Label_Lingua.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxT_Separatore_CkOut
        '
        Me.TxT_Separatore_CkOut.Location = New System.Drawing.Point(21, 242)
        Me.TxT_Separatore_CkOut.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TxT_Separatore_CkOut.Name = "TxT_Separatore_CkOut"
        Me.TxT_Separatore_CkOut.Size = New System.Drawing.Size(169, 22)
        Me.TxT_Separatore_CkOut.TabIndex = 129
        Me.TxT_Separatore_CkOut.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Position_Lingua
        '
        Me.Position_Lingua.Enabled = False
        Me.Position_Lingua.Location = New System.Drawing.Point(337, 125)
        Me.Position_Lingua.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Position_Lingua.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.Position_Lingua.Name = "Position_Lingua"
        Me.Position_Lingua.Size = New System.Drawing.Size(57, 22)
        Me.Position_Lingua.TabIndex = 139
        Me.Position_Lingua.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(18, 177)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(173, 17)
        Me.Label15.TabIndex = 128
        Me.Label15.Text = "Pre-Stringa Idenditificativa"
        '
        'Label_Cognome
        '
        Me.Label_Cognome.AutoSize = True
        Me.Label_Cognome.Enabled = False
        Me.Label_Cognome.Location = New System.Drawing.Point(219, 106)
        Me.Label_Cognome.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Cognome.Name = "Label_Cognome"
        Me.Label_Cognome.Size = New System.Drawing.Size(107, 17)
        Me.Label_Cognome.TabIndex = 138
        Me.Label_Cognome.Text = "Guest Surname"
        Me.Label_Cognome.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxT_PreString_Cout
        '
        Me.TxT_PreString_Cout.Location = New System.Drawing.Point(21, 195)
        Me.TxT_PreString_Cout.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TxT_PreString_Cout.Name = "TxT_PreString_Cout"
        Me.TxT_PreString_Cout.Size = New System.Drawing.Size(169, 22)
        Me.TxT_PreString_Cout.TabIndex = 114
        '
        'Position_Cognome
        '
        Me.Position_Cognome.Enabled = False
        Me.Position_Cognome.Location = New System.Drawing.Point(337, 102)
        Me.Position_Cognome.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Position_Cognome.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.Position_Cognome.Name = "Position_Cognome"
        Me.Position_Cognome.Size = New System.Drawing.Size(57, 22)
        Me.Position_Cognome.TabIndex = 137
        Me.Position_Cognome.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(243, 82)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(85, 17)
        Me.Label8.TabIndex = 136
        Me.Label8.Text = "Guest name"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Pos_Nome
        '
        Me.Pos_Nome.Location = New System.Drawing.Point(337, 78)
        Me.Pos_Nome.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Pos_Nome.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.Pos_Nome.Name = "Pos_Nome"
        Me.Pos_Nome.Size = New System.Drawing.Size(57, 22)
        Me.Pos_Nome.TabIndex = 135
        Me.Pos_Nome.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Chk_IN
        '
        Me.Chk_IN.AutoSize = True
        Me.Chk_IN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_IN.ForeColor = System.Drawing.Color.Navy
        Me.Chk_IN.Location = New System.Drawing.Point(50, 36)
        Me.Chk_IN.Margin = New System.Windows.Forms.Padding(4)
        Me.Chk_IN.Name = "Chk_IN"
        Me.Chk_IN.Size = New System.Drawing.Size(95, 21)
        Me.Chk_IN.TabIndex = 110
        Me.Chk_IN.Text = "Check-IN"
        Me.Chk_IN.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(233, 60)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(97, 17)
        Me.Label7.TabIndex = 134
        Me.Label7.Text = "Room number"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Pos_Rooms
        '
        Me.Pos_Rooms.Location = New System.Drawing.Point(337, 55)
        Me.Pos_Rooms.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Pos_Rooms.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.Pos_Rooms.Name = "Pos_Rooms"
        Me.Pos_Rooms.Size = New System.Drawing.Size(57, 22)
        Me.Pos_Rooms.TabIndex = 133
        Me.Pos_Rooms.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(280, 18)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 17)
        Me.Label6.TabIndex = 132
        Me.Label6.Text = "Posizioni campi"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(18, 105)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(129, 17)
        Me.Label3.TabIndex = 130
        Me.Label3.Text = "Separatore di testo"
        '
        'Separatore_testo
        '
        Me.Separatore_testo.Location = New System.Drawing.Point(21, 123)
        Me.Separatore_testo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Separatore_testo.Name = "Separatore_testo"
        Me.Separatore_testo.Size = New System.Drawing.Size(169, 22)
        Me.Separatore_testo.TabIndex = 129
        Me.Separatore_testo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 62)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(173, 17)
        Me.Label2.TabIndex = 128
        Me.Label2.Text = "Pre-Stringa Idenditificativa"
        '
        'TxT_PreString
        '
        Me.TxT_PreString.Location = New System.Drawing.Point(21, 80)
        Me.TxT_PreString.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TxT_PreString.Name = "TxT_PreString"
        Me.TxT_PreString.Size = New System.Drawing.Size(169, 22)
        Me.TxT_PreString.TabIndex = 114
        '
        'Button2
        '
        Me.Button2.AutoSize = True
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(310, 36)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(36, 26)
        Me.Button2.TabIndex = 131
        Me.ToolTip_info_checkin.SetToolTip(Me.Button2, "Select PMS file")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.AutoSize = True
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.Location = New System.Drawing.Point(842, 66)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(52, 38)
        Me.Button1.TabIndex = 134
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip_info_checkin.SetToolTip(Me.Button1, "Save")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Label_Error})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 560)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 12, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(1000, 22)
        Me.StatusStrip1.AutoSize = False
        Me.StatusStrip1.TabIndex = 130
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'Label_Error
        '
        Me.Label_Error.ForeColor = System.Drawing.Color.Red
        Me.Label_Error.Name = "Label_Error"
        Me.Label_Error.Size = New System.Drawing.Size(0, 17)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 20)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(128, 17)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "File di scambio dati"
        '
        'TxT_File_Scambio
        '
        Me.TxT_File_Scambio.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxT_File_Scambio.Location = New System.Drawing.Point(12, 39)
        Me.TxT_File_Scambio.Margin = New System.Windows.Forms.Padding(4)
        Me.TxT_File_Scambio.Name = "TxT_File_Scambio"
        Me.TxT_File_Scambio.ReadOnly = True
        Me.TxT_File_Scambio.Size = New System.Drawing.Size(292, 21)
        Me.TxT_File_Scambio.TabIndex = 2
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(451, 40)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(169, 17)
        Me.Label13.TabIndex = 135
        Me.Label13.Text = "Tipo di separatore file"
        '
        'Radio_Type_Separator1
        '
        Me.Radio_Type_Separator1.AutoSize = True
        Me.Radio_Type_Separator1.Location = New System.Drawing.Point(516, 66)
        Me.Radio_Type_Separator1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Radio_Type_Separator1.Name = "Radio_Type_Separator1"
        Me.Radio_Type_Separator1.Size = New System.Drawing.Size(155, 21)
        Me.Radio_Type_Separator1.TabIndex = 136
        Me.Radio_Type_Separator1.Text = "Separatore di Testo"
        Me.Radio_Type_Separator1.UseVisualStyleBackColor = True
        '
        'Radio_Type_Separator2
        '
        Me.Radio_Type_Separator2.AutoSize = True
        Me.Radio_Type_Separator2.Location = New System.Drawing.Point(516, 90)
        Me.Radio_Type_Separator2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Radio_Type_Separator2.Name = "Radio_Type_Separator2"
        Me.Radio_Type_Separator2.Size = New System.Drawing.Size(182, 21)
        Me.Radio_Type_Separator2.TabIndex = 137
        Me.Radio_Type_Separator2.Text = "Campi a lunghezza fissa"
        Me.Radio_Type_Separator2.UseVisualStyleBackColor = True
        '
        'Chk_storico
        '
        Me.Chk_storico.Checked = True
        Me.Chk_storico.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_storico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_storico.ForeColor = System.Drawing.Color.Navy
        Me.Chk_storico.Location = New System.Drawing.Point(12, 65)
        Me.Chk_storico.Margin = New System.Windows.Forms.Padding(4)
        Me.Chk_storico.Name = "Chk_storico"
        Me.Chk_storico.Size = New System.Drawing.Size(409, 40)
        Me.Chk_storico.TabIndex = 138
        Me.Chk_storico.Text = "File scambio viene cancellato ad ogni operazione"
        Me.Chk_storico.UseVisualStyleBackColor = True
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.FileName = "OpenFileDialog1"
        '
        'Config_PMS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1000, 582)
        Me.Controls.Add(Me.Chk_storico)
        Me.Controls.Add(Me.Radio_Type_Separator2)
        Me.Controls.Add(Me.Radio_Type_Separator1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.TxT_File_Scambio)
        Me.Controls.Add(Me.Label5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.Name = "Config_PMS"
        Me.Text = "Configurazione connessione PMS"
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.Picture_Lang, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pos_Text_MSG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pos_Msg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Position_ChOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Position_Lingua, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Position_Cognome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pos_Nome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pos_Rooms, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Chk_IN As System.Windows.Forms.CheckBox
    Friend WithEvents TxT_PreString As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Separatore_testo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Cbo_Brand As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Chk_Lingua As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_Cognome As System.Windows.Forms.CheckBox
    Friend WithEvents Label_Lingua As System.Windows.Forms.Label
    Friend WithEvents Position_Lingua As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Cognome As System.Windows.Forms.Label
    Friend WithEvents Position_Cognome As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Pos_Nome As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Pos_Rooms As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Position_ChOut As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxT_Separatore_CkOut As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TxT_PreString_Cout As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Pos_Msg As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxT_Separator_Msg As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxT_Pre_Str_Msg As System.Windows.Forms.TextBox
    Friend WithEvents Chk_Out As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_MSG As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip_info_checkin As System.Windows.Forms.ToolTip
    Friend WithEvents Btn_Salva As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents Label_Error As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxT_File_Scambio As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Pos_Text_MSG As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Picture_Lang As System.Windows.Forms.PictureBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Radio_Type_Separator1 As System.Windows.Forms.RadioButton
    Friend WithEvents Radio_Type_Separator2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label_Anteprima As System.Windows.Forms.TextBox
    Friend WithEvents Chk_storico As System.Windows.Forms.CheckBox
    Friend WithEvents OpenFileDialog2 As System.Windows.Forms.OpenFileDialog
End Class
