<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class License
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(License))
        Me.First_name = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Last_Name = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Company_Name = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.email_Company = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.CmbCountry = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Number_Rooms = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxT_personal_Code = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxT_Serial_unlock = New System.Windows.Forms.TextBox
        Me.Invia = New System.Windows.Forms.Button
        Me.Gruppo_Licenza = New System.Windows.Forms.GroupBox
        Me.Button16 = New System.Windows.Forms.Button
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.Label_Error = New System.Windows.Forms.ToolStripStatusLabel
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TxT_Personalcode_Ori = New System.Windows.Forms.TextBox
        CType(Me.Number_Rooms, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Gruppo_Licenza.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'First_name
        '
        Me.First_name.Location = New System.Drawing.Point(23, 50)
        Me.First_name.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.First_name.Name = "First_name"
        Me.First_name.Size = New System.Drawing.Size(293, 22)
        Me.First_name.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Nome"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(23, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 17)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Cognome"
        '
        'Last_Name
        '
        Me.Last_Name.Location = New System.Drawing.Point(23, 96)
        Me.Last_Name.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Last_Name.Name = "Last_Name"
        Me.Last_Name.Size = New System.Drawing.Size(293, 22)
        Me.Last_Name.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(23, 123)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 17)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Azienda"
        '
        'Company_Name
        '
        Me.Company_Name.Location = New System.Drawing.Point(23, 144)
        Me.Company_Name.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Company_Name.Name = "Company_Name"
        Me.Company_Name.Size = New System.Drawing.Size(293, 22)
        Me.Company_Name.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(347, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 17)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Email"
        '
        'email_Company
        '
        Me.email_Company.Location = New System.Drawing.Point(347, 99)
        Me.email_Company.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.email_Company.Name = "email_Company"
        Me.email_Company.Size = New System.Drawing.Size(289, 22)
        Me.email_Company.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(347, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 17)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Paese"
        '
        'CmbCountry
        '
        Me.CmbCountry.FormattingEnabled = True
        Me.CmbCountry.Location = New System.Drawing.Point(347, 48)
        Me.CmbCountry.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CmbCountry.Name = "CmbCountry"
        Me.CmbCountry.Size = New System.Drawing.Size(293, 24)
        Me.CmbCountry.Sorted = True
        Me.CmbCountry.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(347, 130)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(155, 62)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Attivazione richiesta " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "per numero camere"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Number_Rooms
        '
        Me.Number_Rooms.Location = New System.Drawing.Point(516, 159)
        Me.Number_Rooms.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Number_Rooms.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.Number_Rooms.Name = "Number_Rooms"
        Me.Number_Rooms.Size = New System.Drawing.Size(57, 22)
        Me.Number_Rooms.TabIndex = 5
        Me.Number_Rooms.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Number_Rooms.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(34, 226)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 17)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Identify Code"
        '
        'TxT_personal_Code
        '
        Me.TxT_personal_Code.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TxT_personal_Code.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxT_personal_Code.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.TxT_personal_Code.Location = New System.Drawing.Point(34, 263)
        Me.TxT_personal_Code.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TxT_personal_Code.Name = "TxT_personal_Code"
        Me.TxT_personal_Code.Size = New System.Drawing.Size(663, 15)
        Me.TxT_personal_Code.TabIndex = 13
        Me.TxT_personal_Code.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(36, 290)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 17)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Unlock Code"
        '
        'TxT_Serial_unlock
        '
        Me.TxT_Serial_unlock.Location = New System.Drawing.Point(34, 318)
        Me.TxT_Serial_unlock.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TxT_Serial_unlock.Name = "TxT_Serial_unlock"
        Me.TxT_Serial_unlock.Size = New System.Drawing.Size(616, 22)
        Me.TxT_Serial_unlock.TabIndex = 7
        '
        'Invia
        '
        Me.Invia.Location = New System.Drawing.Point(589, 150)
        Me.Invia.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Invia.Name = "Invia"
        Me.Invia.Size = New System.Drawing.Size(97, 30)
        Me.Invia.TabIndex = 6
        Me.Invia.Text = "Registra "
        Me.Invia.UseVisualStyleBackColor = True
        '
        'Gruppo_Licenza
        '
        Me.Gruppo_Licenza.Controls.Add(Me.Label1)
        Me.Gruppo_Licenza.Controls.Add(Me.Invia)
        Me.Gruppo_Licenza.Controls.Add(Me.First_name)
        Me.Gruppo_Licenza.Controls.Add(Me.Last_Name)
        Me.Gruppo_Licenza.Controls.Add(Me.Label2)
        Me.Gruppo_Licenza.Controls.Add(Me.Company_Name)
        Me.Gruppo_Licenza.Controls.Add(Me.Label3)
        Me.Gruppo_Licenza.Controls.Add(Me.Number_Rooms)
        Me.Gruppo_Licenza.Controls.Add(Me.Label5)
        Me.Gruppo_Licenza.Controls.Add(Me.Label6)
        Me.Gruppo_Licenza.Controls.Add(Me.CmbCountry)
        Me.Gruppo_Licenza.Controls.Add(Me.Label4)
        Me.Gruppo_Licenza.Controls.Add(Me.email_Company)
        Me.Gruppo_Licenza.Enabled = False
        Me.Gruppo_Licenza.Location = New System.Drawing.Point(11, 10)
        Me.Gruppo_Licenza.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Gruppo_Licenza.Name = "Gruppo_Licenza"
        Me.Gruppo_Licenza.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Gruppo_Licenza.Size = New System.Drawing.Size(709, 202)
        Me.Gruppo_Licenza.TabIndex = 18
        Me.Gruppo_Licenza.TabStop = False
        Me.Gruppo_Licenza.Text = "Dettagli Licenza   "
        '
        'Button16
        '
        Me.Button16.Image = CType(resources.GetObject("Button16.Image"), System.Drawing.Image)
        Me.Button16.Location = New System.Drawing.Point(659, 310)
        Me.Button16.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(28, 29)
        Me.Button16.TabIndex = 8
        Me.Button16.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Label_Error})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 394)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 12, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(733, 22)
        Me.StatusStrip1.TabIndex = 131
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'Label_Error
        '
        Me.Label_Error.ForeColor = System.Drawing.Color.Red
        Me.Label_Error.Name = "Label_Error"
        Me.Label_Error.Size = New System.Drawing.Size(0, 17)
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Location = New System.Drawing.Point(700, 316)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox1.Size = New System.Drawing.Size(21, 15)
        Me.TextBox1.TabIndex = 132
        '
        'TxT_Personalcode_Ori
        '
        Me.TxT_Personalcode_Ori.BackColor = System.Drawing.SystemColors.Control
        Me.TxT_Personalcode_Ori.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxT_Personalcode_Ori.ForeColor = System.Drawing.Color.Silver
        Me.TxT_Personalcode_Ori.Location = New System.Drawing.Point(34, 354)
        Me.TxT_Personalcode_Ori.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TxT_Personalcode_Ori.Name = "TxT_Personalcode_Ori"
        Me.TxT_Personalcode_Ori.ReadOnly = True
        Me.TxT_Personalcode_Ori.Size = New System.Drawing.Size(663, 15)
        Me.TxT_Personalcode_Ori.TabIndex = 133
        Me.TxT_Personalcode_Ori.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'License
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(733, 416)
        Me.Controls.Add(Me.TxT_Personalcode_Ori)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.Gruppo_Licenza)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TxT_Serial_unlock)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxT_personal_Code)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.Name = "License"
        Me.Text = "Informazioni di licenza"
        CType(Me.Number_Rooms, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Gruppo_Licenza.ResumeLayout(False)
        Me.Gruppo_Licenza.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents First_name As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Last_Name As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Company_Name As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents email_Company As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CmbCountry As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Number_Rooms As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxT_personal_Code As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxT_Serial_unlock As System.Windows.Forms.TextBox
    Friend WithEvents Invia As System.Windows.Forms.Button
    Friend WithEvents Gruppo_Licenza As System.Windows.Forms.GroupBox
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents Label_Error As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TxT_Personalcode_Ori As System.Windows.Forms.TextBox
End Class
