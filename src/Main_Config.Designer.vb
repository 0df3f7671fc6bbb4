<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main_Config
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main_Config))
        Me.Btn_Salva = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Combo_Lingua = New System.Windows.Forms.ComboBox()
        Me.Picture_Help = New System.Windows.Forms.PictureBox()
        Me.TxT_porta = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Time_PMS = New System.Windows.Forms.NumericUpDown()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Cbo_Samsung_System = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxT_Config_Server = New System.Windows.Forms.TextBox()
        Me.TxT_Config_Web_Update = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.Label_Error = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Service_OFF = New System.Windows.Forms.PictureBox()
        Me.Service_ON = New System.Windows.Forms.PictureBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label_Service = New System.Windows.Forms.Label()
        Me.Timer_Service = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox4.SuspendLayout()
        CType(Me.Picture_Help, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Time_PMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.Service_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Service_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Btn_Salva
        '
        Me.Btn_Salva.AutoSize = True
        Me.Btn_Salva.Image = CType(resources.GetObject("Btn_Salva.Image"), System.Drawing.Image)
        Me.Btn_Salva.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Salva.Location = New System.Drawing.Point(418, 373)
        Me.Btn_Salva.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Btn_Salva.Name = "Btn_Salva"
        Me.Btn_Salva.Size = New System.Drawing.Size(38, 38)
        Me.Btn_Salva.TabIndex = 133
        Me.Btn_Salva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Salva.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.Combo_Lingua)
        Me.GroupBox4.Controls.Add(Me.Picture_Help)
        Me.GroupBox4.Controls.Add(Me.TxT_porta)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.Time_PMS)
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Controls.Add(Me.Cbo_Samsung_System)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.TxT_Config_Server)
        Me.GroupBox4.Location = New System.Drawing.Point(187, 13)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Size = New System.Drawing.Size(273, 262)
        Me.GroupBox4.TabIndex = 132
        Me.GroupBox4.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 208)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(162, 17)
        Me.Label2.TabIndex = 140
        Me.Label2.Text = "Linguaggio Applicazione"
        '
        'Combo_Lingua
        '
        Me.Combo_Lingua.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Lingua.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo_Lingua.FormattingEnabled = True
        Me.Combo_Lingua.Items.AddRange(New Object() {"Italiano", "English"})
        Me.Combo_Lingua.Location = New System.Drawing.Point(16, 229)
        Me.Combo_Lingua.Margin = New System.Windows.Forms.Padding(4)
        Me.Combo_Lingua.Name = "Combo_Lingua"
        Me.Combo_Lingua.Size = New System.Drawing.Size(196, 25)
        Me.Combo_Lingua.TabIndex = 139
        '
        'Picture_Help
        '
        Me.Picture_Help.Image = CType(resources.GetObject("Picture_Help.Image"), System.Drawing.Image)
        Me.Picture_Help.Location = New System.Drawing.Point(219, 35)
        Me.Picture_Help.Name = "Picture_Help"
        Me.Picture_Help.Size = New System.Drawing.Size(40, 32)
        Me.Picture_Help.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Picture_Help.TabIndex = 137
        Me.Picture_Help.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Picture_Help, "WARNING ! Connection lost with server Reach")
        '
        'TxT_porta
        '
        Me.TxT_porta.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxT_porta.Location = New System.Drawing.Point(147, 101)
        Me.TxT_porta.Margin = New System.Windows.Forms.Padding(4)
        Me.TxT_porta.Name = "TxT_porta"
        Me.TxT_porta.Size = New System.Drawing.Size(65, 26)
        Me.TxT_porta.TabIndex = 138
        Me.TxT_porta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(144, 80)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 17)
        Me.Label1.TabIndex = 137
        Me.Label1.Text = "Porta TCP"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(8, 146)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(139, 51)
        Me.Label17.TabIndex = 136
        Me.Label17.Text = "Secondi x ogni elaborazione PMS"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Time_PMS
        '
        Me.Time_PMS.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Time_PMS.Location = New System.Drawing.Point(155, 157)
        Me.Time_PMS.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Time_PMS.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.Time_PMS.Minimum = New Decimal(New Integer() {40, 0, 0, 0})
        Me.Time_PMS.Name = "Time_PMS"
        Me.Time_PMS.Size = New System.Drawing.Size(57, 26)
        Me.Time_PMS.TabIndex = 135
        Me.Time_PMS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Time_PMS.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(13, 21)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(102, 17)
        Me.Label21.TabIndex = 126
        Me.Label21.Text = "Tipo Soluzione"
        '
        'Cbo_Samsung_System
        '
        Me.Cbo_Samsung_System.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cbo_Samsung_System.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cbo_Samsung_System.FormattingEnabled = True
        Me.Cbo_Samsung_System.Items.AddRange(New Object() {"Lynk Reach 4 RF", "Lynk Reach 4 IP"})
        Me.Cbo_Samsung_System.Location = New System.Drawing.Point(16, 42)
        Me.Cbo_Samsung_System.Margin = New System.Windows.Forms.Padding(4)
        Me.Cbo_Samsung_System.Name = "Cbo_Samsung_System"
        Me.Cbo_Samsung_System.Size = New System.Drawing.Size(196, 25)
        Me.Cbo_Samsung_System.TabIndex = 125
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 80)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 17)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "IP Server"
        '
        'TxT_Config_Server
        '
        Me.TxT_Config_Server.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxT_Config_Server.Location = New System.Drawing.Point(16, 101)
        Me.TxT_Config_Server.Margin = New System.Windows.Forms.Padding(4)
        Me.TxT_Config_Server.Name = "TxT_Config_Server"
        Me.TxT_Config_Server.Size = New System.Drawing.Size(121, 26)
        Me.TxT_Config_Server.TabIndex = 0
        '
        'TxT_Config_Web_Update
        '
        Me.TxT_Config_Web_Update.Font = New System.Drawing.Font("Calibri", 7.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxT_Config_Web_Update.Location = New System.Drawing.Point(21, 314)
        Me.TxT_Config_Web_Update.Margin = New System.Windows.Forms.Padding(4)
        Me.TxT_Config_Web_Update.Multiline = True
        Me.TxT_Config_Web_Update.Name = "TxT_Config_Web_Update"
        Me.TxT_Config_Web_Update.Size = New System.Drawing.Size(435, 53)
        Me.TxT_Config_Web_Update.TabIndex = 130
        Me.TxT_Config_Web_Update.Text = "www.updates.example/public/www/download/samsung_htv2"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(18, 293)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(134, 17)
        Me.Label5.TabIndex = 131
        Me.Label5.Text = "Server Web-Update"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(24, 44)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(145, 148)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 134
        Me.PictureBox1.TabStop = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Label_Error})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 479)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 12, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(464, 22)
        Me.StatusStrip1.AutoSize = False
        Me.StatusStrip1.TabIndex = 136
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'Label_Error
        '
        Me.Label_Error.ForeColor = System.Drawing.Color.Red
        Me.Label_Error.Name = "Label_Error"
        Me.Label_Error.Size = New System.Drawing.Size(0, 17)
        '
        'Service_OFF
        '
        Me.Service_OFF.Image = CType(resources.GetObject("Service_OFF.Image"), System.Drawing.Image)
        Me.Service_OFF.Location = New System.Drawing.Point(43, 401)
        Me.Service_OFF.Name = "Service_OFF"
        Me.Service_OFF.Size = New System.Drawing.Size(52, 44)
        Me.Service_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Service_OFF.TabIndex = 138
        Me.Service_OFF.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Service_OFF, "Click for install SolteRa on Windows Services")
        Me.Service_OFF.Visible = False
        '
        'Service_ON
        '
        Me.Service_ON.Image = CType(resources.GetObject("Service_ON.Image"), System.Drawing.Image)
        Me.Service_ON.Location = New System.Drawing.Point(43, 401)
        Me.Service_ON.Name = "Service_ON"
        Me.Service_ON.Size = New System.Drawing.Size(52, 44)
        Me.Service_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Service_ON.TabIndex = 139
        Me.Service_ON.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Service_ON, "Click for remove SolteRa from Windows Services")
        Me.Service_ON.Visible = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(187, 282)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(141, 21)
        Me.CheckBox1.TabIndex = 137
        Me.CheckBox1.Text = "Abilitare log in file"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label_Service
        '
        Me.Label_Service.AutoSize = True
        Me.Label_Service.Location = New System.Drawing.Point(114, 415)
        Me.Label_Service.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Service.Name = "Label_Service"
        Me.Label_Service.Size = New System.Drawing.Size(135, 17)
        Me.Label_Service.TabIndex = 140
        Me.Label_Service.Text = "Checking service ...."
        '
        'Timer_Service
        '
        Me.Timer_Service.Enabled = True
        Me.Timer_Service.Interval = 5000
        '
        'Main_Config
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(464, 501)
        Me.Controls.Add(Me.Label_Service)
        Me.Controls.Add(Me.Service_ON)
        Me.Controls.Add(Me.Service_OFF)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Btn_Salva)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.TxT_Config_Web_Update)
        Me.Controls.Add(Me.Label5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Main_Config"
        Me.Text = "Configurazione"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.Picture_Help, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Time_PMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.Service_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Service_ON, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Btn_Salva As Button
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents Label17 As Label
    Friend WithEvents Time_PMS As NumericUpDown
    Friend WithEvents Label21 As Label
    Friend WithEvents Cbo_Samsung_System As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TxT_Config_Server As TextBox
    Friend WithEvents TxT_Config_Web_Update As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents Label_Error As ToolStripStatusLabel
    Friend WithEvents TxT_porta As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Picture_Help As PictureBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Label2 As Label
    Friend WithEvents Combo_Lingua As ComboBox
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Service_OFF As PictureBox
    Friend WithEvents Service_ON As PictureBox
    Friend WithEvents Label_Service As Label
    Friend WithEvents Timer_Service As Timer
End Class
