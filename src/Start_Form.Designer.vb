<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Start_Form
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    'Richiesto da Progettazione Windows Form
    'Può essere modificato usando Progettazione Windows Form.  
    'Non modificarlo nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Start_Form))
        Me.Barra_Menu = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Btn_Buy_License = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.Label_Descrizione_licenza = New System.Windows.Forms.ToolStripLabel()
        Me.Label_d = New System.Windows.Forms.ToolStripLabel()
        Me.Label_trial = New System.Windows.Forms.ToolStripLabel()
        Me.Timer_Licenze = New System.Windows.Forms.Timer(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.Label_Error = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel_log = New System.Windows.Forms.Panel()
        Me.Numero_Rooms = New System.Windows.Forms.Label()
        Me.Rooms_ON = New System.Windows.Forms.PictureBox()
        Me.Rooms_OFF = New System.Windows.Forms.PictureBox()
        Me.Label_IP = New System.Windows.Forms.Label()
        Me.Picture_Disconnesso = New System.Windows.Forms.PictureBox()
        Me.Picture_Connesso = New System.Windows.Forms.PictureBox()
        Me.TxT_log = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Timer_PMS = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTipRooms = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer_log = New System.Windows.Forms.Timer(Me.components)
        Me.Barra_Menu.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel_log.SuspendLayout()
        CType(Me.Rooms_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Rooms_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture_Disconnesso, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture_Connesso, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Barra_Menu
        '
        Me.Barra_Menu.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.Barra_Menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator5, Me.ToolStripButton5, Me.ToolStripSeparator3, Me.ToolStripButton3, Me.ToolStripSeparator6, Me.ToolStripButton6, Me.ToolStripSeparator4, Me.ToolStripButton4, Me.ToolStripSeparator1, Me.ToolStripButton2, Me.ToolStripSeparator2, Me.Btn_Buy_License, Me.ToolStripLabel1, Me.Label_Descrizione_licenza, Me.Label_d, Me.Label_trial})
        Me.Barra_Menu.Location = New System.Drawing.Point(0, 0)
        Me.Barra_Menu.Name = "Barra_Menu"
        Me.Barra_Menu.Size = New System.Drawing.Size(1102, 43)
        Me.Barra_Menu.TabIndex = 7
        Me.Barra_Menu.Text = "ToolStrip1"
        Me.Barra_Menu.Visible = False
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.AutoToolTip = False
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(61, 40)
        Me.ToolStripButton1.Text = "Exit"
        Me.ToolStripButton1.ToolTipText = "Uscita"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 43)
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.AutoToolTip = False
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(126, 40)
        Me.ToolStripButton5.Text = "Server Config"
        Me.ToolStripButton5.ToolTipText = "Configurazione principale"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 43)
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.AutoToolTip = False
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(114, 40)
        Me.ToolStripButton3.Text = "PMS Config"
        Me.ToolStripButton3.ToolTipText = "Configurazione aggancio PMS"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 43)
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.AutoToolTip = False
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(131, 40)
        Me.ToolStripButton6.Text = "Elenco Rooms"
        Me.ToolStripButton6.ToolTipText = "Importazione file elenco Rooms"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 43)
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.AutoToolTip = False
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(106, 40)
        Me.ToolStripButton4.Text = "Log Status"
        Me.ToolStripButton4.ToolTipText = "Anteprima esecuzione"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 43)
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.AutoToolTip = False
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(86, 40)
        Me.ToolStripButton2.Text = "Licenza"
        Me.ToolStripButton2.ToolTipText = "Configurazione Licenza"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 43)
        '
        'Btn_Buy_License
        '
        Me.Btn_Buy_License.AutoToolTip = False
        Me.Btn_Buy_License.BackColor = System.Drawing.Color.MistyRose
        Me.Btn_Buy_License.Image = CType(resources.GetObject("Btn_Buy_License.Image"), System.Drawing.Image)
        Me.Btn_Buy_License.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Btn_Buy_License.Name = "Btn_Buy_License"
        Me.Btn_Buy_License.Size = New System.Drawing.Size(147, 40)
        Me.Btn_Buy_License.Text = "Acquista Licenza"
        Me.Btn_Buy_License.ToolTipText = "Come acquistare la licenza"
        Me.Btn_Buy_License.Visible = False
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(149, 40)
        Me.ToolStripLabel1.Text = "                                   "
        '
        'Label_Descrizione_licenza
        '
        Me.Label_Descrizione_licenza.Name = "Label_Descrizione_licenza"
        Me.Label_Descrizione_licenza.Size = New System.Drawing.Size(147, 20)
        Me.Label_Descrizione_licenza.Text = "Scadenza licenza gg:"
        '
        'Label_d
        '
        Me.Label_d.ForeColor = System.Drawing.Color.Navy
        Me.Label_d.Name = "Label_d"
        Me.Label_d.Size = New System.Drawing.Size(17, 20)
        Me.Label_d.Text = "1"
        '
        'Label_trial
        '
        Me.Label_trial.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Label_trial.Image = CType(resources.GetObject("Label_trial.Image"), System.Drawing.Image)
        Me.Label_trial.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label_trial.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Label_trial.Name = "Label_trial"
        Me.Label_trial.Size = New System.Drawing.Size(40, 40)
        Me.Label_trial.Text = "ToolStripLabel2"
        Me.Label_trial.Visible = False
        '
        'Timer_Licenze
        '
        Me.Timer_Licenze.Interval = 3600000
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Dock = System.Windows.Forms.DockStyle.Top
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Label_Error})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 0)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 12, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(1102, 22)
        Me.StatusStrip1.TabIndex = 132
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'Label_Error
        '
        Me.Label_Error.ForeColor = System.Drawing.Color.Red
        Me.Label_Error.Name = "Label_Error"
        Me.Label_Error.Size = New System.Drawing.Size(0, 17)
        '
        'Panel_log
        '
        Me.Panel_log.Controls.Add(Me.Numero_Rooms)
        Me.Panel_log.Controls.Add(Me.Rooms_ON)
        Me.Panel_log.Controls.Add(Me.Rooms_OFF)
        Me.Panel_log.Controls.Add(Me.Label_IP)
        Me.Panel_log.Controls.Add(Me.Picture_Disconnesso)
        Me.Panel_log.Controls.Add(Me.Picture_Connesso)
        Me.Panel_log.Controls.Add(Me.TxT_log)
        Me.Panel_log.Controls.Add(Me.PictureBox1)
        Me.Panel_log.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_log.Location = New System.Drawing.Point(0, 392)
        Me.Panel_log.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel_log.Name = "Panel_log"
        Me.Panel_log.Size = New System.Drawing.Size(1102, 166)
        Me.Panel_log.TabIndex = 134
        '
        'Numero_Rooms
        '
        Me.Numero_Rooms.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Numero_Rooms.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Numero_Rooms.Location = New System.Drawing.Point(192, 96)
        Me.Numero_Rooms.Name = "Numero_Rooms"
        Me.Numero_Rooms.Size = New System.Drawing.Size(64, 17)
        Me.Numero_Rooms.TabIndex = 139
        Me.Numero_Rooms.Text = "0"
        Me.Numero_Rooms.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Rooms_ON
        '
        Me.Rooms_ON.Image = CType(resources.GetObject("Rooms_ON.Image"), System.Drawing.Image)
        Me.Rooms_ON.Location = New System.Drawing.Point(192, 10)
        Me.Rooms_ON.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Rooms_ON.Name = "Rooms_ON"
        Me.Rooms_ON.Size = New System.Drawing.Size(64, 64)
        Me.Rooms_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Rooms_ON.TabIndex = 138
        Me.Rooms_ON.TabStop = False
        Me.ToolTipRooms.SetToolTip(Me.Rooms_ON, "Apri operatività Rooms")
        '
        'Rooms_OFF
        '
        Me.Rooms_OFF.Image = CType(resources.GetObject("Rooms_OFF.Image"), System.Drawing.Image)
        Me.Rooms_OFF.Location = New System.Drawing.Point(192, 10)
        Me.Rooms_OFF.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Rooms_OFF.Name = "Rooms_OFF"
        Me.Rooms_OFF.Size = New System.Drawing.Size(64, 64)
        Me.Rooms_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Rooms_OFF.TabIndex = 137
        Me.Rooms_OFF.TabStop = False
        Me.ToolTipRooms.SetToolTip(Me.Rooms_OFF, "Nessun elenco camere valorizzato")
        '
        'Label_IP
        '
        Me.Label_IP.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_IP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_IP.Location = New System.Drawing.Point(5, 90)
        Me.Label_IP.Name = "Label_IP"
        Me.Label_IP.Size = New System.Drawing.Size(139, 29)
        Me.Label_IP.TabIndex = 95
        Me.Label_IP.Text = "0.0.0.0"
        Me.Label_IP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Picture_Disconnesso
        '
        Me.Picture_Disconnesso.Image = CType(resources.GetObject("Picture_Disconnesso.Image"), System.Drawing.Image)
        Me.Picture_Disconnesso.Location = New System.Drawing.Point(29, 10)
        Me.Picture_Disconnesso.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Picture_Disconnesso.Name = "Picture_Disconnesso"
        Me.Picture_Disconnesso.Size = New System.Drawing.Size(94, 60)
        Me.Picture_Disconnesso.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picture_Disconnesso.TabIndex = 94
        Me.Picture_Disconnesso.TabStop = False
        Me.ToolTipRooms.SetToolTip(Me.Picture_Disconnesso, "Server Samsung Reach disconnesso")
        '
        'Picture_Connesso
        '
        Me.Picture_Connesso.Image = CType(resources.GetObject("Picture_Connesso.Image"), System.Drawing.Image)
        Me.Picture_Connesso.Location = New System.Drawing.Point(29, 10)
        Me.Picture_Connesso.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Picture_Connesso.Name = "Picture_Connesso"
        Me.Picture_Connesso.Size = New System.Drawing.Size(94, 60)
        Me.Picture_Connesso.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picture_Connesso.TabIndex = 93
        Me.Picture_Connesso.TabStop = False
        Me.Picture_Connesso.Visible = False
        '
        'TxT_log
        '
        Me.TxT_log.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxT_log.BackColor = System.Drawing.Color.DarkGray
        Me.TxT_log.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxT_log.ForeColor = System.Drawing.Color.White
        Me.TxT_log.Location = New System.Drawing.Point(766, 10)
        Me.TxT_log.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TxT_log.Multiline = True
        Me.TxT_log.Name = "TxT_log"
        Me.TxT_log.ReadOnly = True
        Me.TxT_log.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxT_log.Size = New System.Drawing.Size(326, 146)
        Me.TxT_log.TabIndex = 1
        Me.TxT_log.WordWrap = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(666, 10)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        Me.ToolTipRooms.SetToolTip(Me.PictureBox1, "Nascondi finestra log")
        '
        'Timer_PMS
        '
        Me.Timer_PMS.Interval = 60000
        '
        'Timer_log
        '
        Me.Timer_log.Enabled = True
        Me.Timer_log.Interval = 10000
        '
        'Start_Form
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1102, 558)
        Me.Controls.Add(Me.Panel_log)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Barra_Menu)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Start_Form"
        Me.Text = "SolteRa  "
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Barra_Menu.ResumeLayout(False)
        Me.Barra_Menu.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel_log.ResumeLayout(False)
        Me.Panel_log.PerformLayout()
        CType(Me.Rooms_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Rooms_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture_Disconnesso, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture_Connesso, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Barra_Menu As ToolStrip
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents Label_Descrizione_licenza As ToolStripLabel
    Friend WithEvents Label_d As ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents ToolStripButton2 As ToolStripButton
    Friend WithEvents Timer_Licenze As Timer
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents Label_Error As ToolStripStatusLabel
    Friend WithEvents ToolStripButton3 As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolStripButton4 As ToolStripButton
    Friend WithEvents Panel_log As Panel
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents TxT_log As TextBox
    Friend WithEvents Label_IP As Label
    Friend WithEvents Picture_Disconnesso As PictureBox
    Friend WithEvents Picture_Connesso As PictureBox
    Friend WithEvents Timer_PMS As Timer
    Friend WithEvents ToolStripButton5 As ToolStripButton
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents Label_trial As ToolStripLabel
    Friend WithEvents ToolTipRooms As ToolTip
    Friend WithEvents Btn_Buy_License As ToolStripButton
    Friend WithEvents Rooms_ON As PictureBox
    Friend WithEvents Rooms_OFF As PictureBox
    Friend WithEvents Numero_Rooms As Label
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents ToolStripButton6 As ToolStripButton
    Friend WithEvents Timer_log As Timer
End Class
