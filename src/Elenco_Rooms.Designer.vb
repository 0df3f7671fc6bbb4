<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Elenco_Rooms
	Inherits System.Windows.Forms.Form

	'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

	'Richiesto da Progettazione Windows Form
	Private components As System.ComponentModel.IContainer

	'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
	'Si può modificare usando Progettazione Windows Form.  
	'Non modificarla nell'editor del codice.
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Elenco_Rooms))
		Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
		Me.Label_Error = New System.Windows.Forms.ToolStripStatusLabel()
		Me.Btn_Salva = New System.Windows.Forms.Button()
		Me.Gruppo_Start = New System.Windows.Forms.GroupBox()
		Me.PictureBox1 = New System.Windows.Forms.PictureBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Picture_Help = New System.Windows.Forms.PictureBox()
		Me.Button_cerca_camere = New System.Windows.Forms.Button()
		Me.TxT_Elenco_Rooms = New System.Windows.Forms.TextBox()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
		Me.Grid_Rooms = New System.Windows.Forms.DataGridView()
		Me.StatusStrip1.SuspendLayout()
		Me.Gruppo_Start.SuspendLayout()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Picture_Help, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Grid_Rooms, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'StatusStrip1
		'
		Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
		Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Label_Error})
		Me.StatusStrip1.Location = New System.Drawing.Point(0, 370)
		Me.StatusStrip1.Name = "StatusStrip1"
		Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 12, 0)
		Me.StatusStrip1.Size = New System.Drawing.Size(687, 22)
		Me.StatusStrip1.TabIndex = 142
		Me.StatusStrip1.Text = "StatusStrip1"
		'
		'Label_Error
		'
		Me.Label_Error.ForeColor = System.Drawing.Color.Red
		Me.Label_Error.Name = "Label_Error"
		Me.Label_Error.Size = New System.Drawing.Size(0, 17)
		'
		'Btn_Salva
		'
		Me.Btn_Salva.AutoSize = True
		Me.Btn_Salva.Image = CType(resources.GetObject("Btn_Salva.Image"), System.Drawing.Image)
		Me.Btn_Salva.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.Btn_Salva.Location = New System.Drawing.Point(614, 321)
		Me.Btn_Salva.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
		Me.Btn_Salva.Name = "Btn_Salva"
		Me.Btn_Salva.Size = New System.Drawing.Size(38, 38)
		Me.Btn_Salva.TabIndex = 140
		Me.Btn_Salva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.Btn_Salva.UseVisualStyleBackColor = True
		'
		'Gruppo_Start
		'
		Me.Gruppo_Start.Controls.Add(Me.PictureBox1)
		Me.Gruppo_Start.Controls.Add(Me.Label1)
		Me.Gruppo_Start.Controls.Add(Me.Picture_Help)
		Me.Gruppo_Start.Location = New System.Drawing.Point(3, 8)
		Me.Gruppo_Start.Margin = New System.Windows.Forms.Padding(4)
		Me.Gruppo_Start.Name = "Gruppo_Start"
		Me.Gruppo_Start.Padding = New System.Windows.Forms.Padding(4)
		Me.Gruppo_Start.Size = New System.Drawing.Size(671, 307)
		Me.Gruppo_Start.TabIndex = 139
		Me.Gruppo_Start.TabStop = False
		'
		'PictureBox1
		'
		Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
		Me.PictureBox1.Location = New System.Drawing.Point(129, 179)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(64, 64)
		Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.PictureBox1.TabIndex = 147
		Me.PictureBox1.TabStop = False
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(25, 34)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(264, 114)
		Me.Label1.TabIndex = 138
		Me.Label1.Text = "Attenzione !!" & vbCrLf & "Nessun elenco camere presente." & vbCrLf & vbCrLf & "Importare un elenco da file di testo come da formato se" &
"guente." & vbCrLf & vbCrLf
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Picture_Help
		'
		Me.Picture_Help.Image = CType(resources.GetObject("Picture_Help.Image"), System.Drawing.Image)
		Me.Picture_Help.Location = New System.Drawing.Point(311, 34)
		Me.Picture_Help.Name = "Picture_Help"
		Me.Picture_Help.Size = New System.Drawing.Size(344, 222)
		Me.Picture_Help.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Picture_Help.TabIndex = 137
		Me.Picture_Help.TabStop = False
		'
		'Button_cerca_camere
		'
		Me.Button_cerca_camere.AutoSize = True
		Me.Button_cerca_camere.Image = CType(resources.GetObject("Button_cerca_camere.Image"), System.Drawing.Image)
		Me.Button_cerca_camere.Location = New System.Drawing.Point(369, 155)
		Me.Button_cerca_camere.Margin = New System.Windows.Forms.Padding(4)
		Me.Button_cerca_camere.Name = "Button_cerca_camere"
		Me.Button_cerca_camere.Size = New System.Drawing.Size(36, 26)
		Me.Button_cerca_camere.TabIndex = 145
		Me.Button_cerca_camere.UseVisualStyleBackColor = True
		'
		'TxT_Elenco_Rooms
		'
		Me.TxT_Elenco_Rooms.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TxT_Elenco_Rooms.Location = New System.Drawing.Point(13, 159)
		Me.TxT_Elenco_Rooms.Margin = New System.Windows.Forms.Padding(4)
		Me.TxT_Elenco_Rooms.Name = "TxT_Elenco_Rooms"
		Me.TxT_Elenco_Rooms.ReadOnly = True
		Me.TxT_Elenco_Rooms.Size = New System.Drawing.Size(331, 21)
		Me.TxT_Elenco_Rooms.TabIndex = 143
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.Location = New System.Drawing.Point(34, 138)
		Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(124, 17)
		Me.Label3.TabIndex = 144
		Me.Label3.Text = "File elenco Rooms"
		'
		'OpenFileDialog2
		'
		Me.OpenFileDialog2.FileName = "OpenFileDialog1"
		'
		'Grid_Rooms
		'
		Me.Grid_Rooms.AllowUserToAddRows = False
		Me.Grid_Rooms.AllowUserToDeleteRows = False
		Me.Grid_Rooms.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.Grid_Rooms.Location = New System.Drawing.Point(436, 32)
		Me.Grid_Rooms.Margin = New System.Windows.Forms.Padding(4)
		Me.Grid_Rooms.Name = "Grid_Rooms"
		Me.Grid_Rooms.ReadOnly = True
		Me.Grid_Rooms.RowHeadersVisible = False
		Me.Grid_Rooms.Size = New System.Drawing.Size(216, 273)
		Me.Grid_Rooms.TabIndex = 146
		'
		'Elenco_Rooms
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(687, 392)
		Me.Controls.Add(Me.Gruppo_Start)
		Me.Controls.Add(Me.Grid_Rooms)
		Me.Controls.Add(Me.Button_cerca_camere)
		Me.Controls.Add(Me.TxT_Elenco_Rooms)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.StatusStrip1)
		Me.Controls.Add(Me.Btn_Salva)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Name = "Elenco_Rooms"
		Me.Text = "List Rooms"
		Me.StatusStrip1.ResumeLayout(False)
		Me.StatusStrip1.PerformLayout()
		Me.Gruppo_Start.ResumeLayout(False)
		Me.Gruppo_Start.PerformLayout()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Picture_Help, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Grid_Rooms, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents StatusStrip1 As StatusStrip
	Friend WithEvents Label_Error As ToolStripStatusLabel
	Friend WithEvents Btn_Salva As Button
	Friend WithEvents Gruppo_Start As GroupBox
	Friend WithEvents Picture_Help As PictureBox
	Friend WithEvents Button_cerca_camere As Button
	Friend WithEvents TxT_Elenco_Rooms As TextBox
	Friend WithEvents Label3 As Label
	Friend WithEvents OpenFileDialog2 As OpenFileDialog
	Friend WithEvents Label1 As Label
	Friend WithEvents Grid_Rooms As DataGridView
	Friend WithEvents PictureBox1 As PictureBox
End Class
