<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Help_Languages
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Help_Languages))
        Me.Grid_language = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Lingua = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Codice_Samsung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PMS_Code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.Grid_language, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grid_language
        '
        Me.Grid_language.AllowUserToAddRows = False
        Me.Grid_language.AllowUserToDeleteRows = False
        Me.Grid_language.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid_language.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Lingua, Me.Codice_Samsung, Me.PMS_Code})
        Me.Grid_language.Location = New System.Drawing.Point(21, 48)
        Me.Grid_language.Name = "Grid_language"
        Me.Grid_language.RowTemplate.Height = 28
        Me.Grid_language.Size = New System.Drawing.Size(500, 462)
        Me.Grid_language.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.AutoSize = True
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.Location = New System.Drawing.Point(462, 515)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(59, 42)
        Me.Button1.TabIndex = 135
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(486, 20)
        Me.Label1.TabIndex = 136
        Me.Label1.Text = "Modificare la tabella PMS Code, il software si adatterà in automatico"
        '
        'Lingua
        '
        Me.Lingua.HeaderText = "Language"
        Me.Lingua.Name = "Lingua"
        Me.Lingua.ReadOnly = True
        '
        'Codice_Samsung
        '
        Me.Codice_Samsung.HeaderText = "Samsung Code"
        Me.Codice_Samsung.Name = "Codice_Samsung"
        Me.Codice_Samsung.ReadOnly = True
        '
        'PMS_Code
        '
        Me.PMS_Code.HeaderText = "PMS Code"
        Me.PMS_Code.Name = "PMS_Code"
        '
        'Help_Languages
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(552, 568)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Grid_language)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Help_Languages"
        Me.Text = "Languages Code"
        CType(Me.Grid_language, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Grid_language As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Lingua As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Codice_Samsung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PMS_Code As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
