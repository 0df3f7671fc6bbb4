<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Rooms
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Rooms))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label_guest_ID = New System.Windows.Forms.Label()
        Me.Group_Message = New System.Windows.Forms.GroupBox()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Txt_Msg_Send = New System.Windows.Forms.TextBox()
        Me.Group_Volume = New System.Windows.Forms.GroupBox()
        Me.TxT_Set_Vol = New System.Windows.Forms.TextBox()
        Me.Track_Volume = New System.Windows.Forms.TrackBar()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Btn_Check_In = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Group_Guest_Name = New System.Windows.Forms.GroupBox()
        Me.Cbo_Language = New System.Windows.Forms.ComboBox()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.TxT_Guest_Name = New System.Windows.Forms.TextBox()
        Me.Label_Room = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Search_Room2 = New System.Windows.Forms.TextBox()
        Me.Pannello = New System.Windows.Forms.FlowLayoutPanel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox2.SuspendLayout()
        Me.Group_Message.SuspendLayout()
        Me.Group_Volume.SuspendLayout()
        CType(Me.Track_Volume, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Guest_Name.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button3)
        Me.GroupBox2.Controls.Add(Me.Label_guest_ID)
        Me.GroupBox2.Controls.Add(Me.Group_Message)
        Me.GroupBox2.Controls.Add(Me.Group_Volume)
        Me.GroupBox2.Controls.Add(Me.Button10)
        Me.GroupBox2.Controls.Add(Me.Button9)
        Me.GroupBox2.Controls.Add(Me.Btn_Check_In)
        Me.GroupBox2.Controls.Add(Me.Button5)
        Me.GroupBox2.Controls.Add(Me.Button4)
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Controls.Add(Me.Group_Guest_Name)
        Me.GroupBox2.Controls.Add(Me.Label_Room)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 7)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(500, 425)
        Me.GroupBox2.TabIndex = 110
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Room Detail   "
        '
        'Button3
        '
        Me.Button3.Enabled = False
        Me.Button3.Location = New System.Drawing.Point(368, 386)
        Me.Button3.Margin = New System.Windows.Forms.Padding(4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(112, 28)
        Me.Button3.TabIndex = 109
        Me.Button3.Text = "Check-OUT"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label_guest_ID
        '
        Me.Label_guest_ID.AutoSize = True
        Me.Label_guest_ID.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_guest_ID.ForeColor = System.Drawing.Color.Navy
        Me.Label_guest_ID.Location = New System.Drawing.Point(8, 20)
        Me.Label_guest_ID.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_guest_ID.Name = "Label_guest_ID"
        Me.Label_guest_ID.Size = New System.Drawing.Size(38, 17)
        Me.Label_guest_ID.TabIndex = 108
        Me.Label_guest_ID.Text = "XXX"
        Me.Label_guest_ID.Visible = False
        '
        'Group_Message
        '
        Me.Group_Message.Controls.Add(Me.Button13)
        Me.Group_Message.Controls.Add(Me.Txt_Msg_Send)
        Me.Group_Message.Enabled = False
        Me.Group_Message.Location = New System.Drawing.Point(12, 270)
        Me.Group_Message.Margin = New System.Windows.Forms.Padding(4)
        Me.Group_Message.Name = "Group_Message"
        Me.Group_Message.Padding = New System.Windows.Forms.Padding(4)
        Me.Group_Message.Size = New System.Drawing.Size(468, 54)
        Me.Group_Message.TabIndex = 95
        Me.Group_Message.TabStop = False
        Me.Group_Message.Text = "Send Message to Room   "
        '
        'Button13
        '
        Me.Button13.Image = CType(resources.GetObject("Button13.Image"), System.Drawing.Image)
        Me.Button13.Location = New System.Drawing.Point(409, 18)
        Me.Button13.Margin = New System.Windows.Forms.Padding(4)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(35, 28)
        Me.Button13.TabIndex = 105
        Me.Button13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Txt_Msg_Send
        '
        Me.Txt_Msg_Send.Location = New System.Drawing.Point(8, 20)
        Me.Txt_Msg_Send.Margin = New System.Windows.Forms.Padding(4)
        Me.Txt_Msg_Send.Name = "Txt_Msg_Send"
        Me.Txt_Msg_Send.Size = New System.Drawing.Size(376, 22)
        Me.Txt_Msg_Send.TabIndex = 83
        Me.Txt_Msg_Send.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Group_Volume
        '
        Me.Group_Volume.Controls.Add(Me.TxT_Set_Vol)
        Me.Group_Volume.Controls.Add(Me.Track_Volume)
        Me.Group_Volume.Controls.Add(Me.Button14)
        Me.Group_Volume.Enabled = False
        Me.Group_Volume.Location = New System.Drawing.Point(12, 198)
        Me.Group_Volume.Margin = New System.Windows.Forms.Padding(4)
        Me.Group_Volume.Name = "Group_Volume"
        Me.Group_Volume.Padding = New System.Windows.Forms.Padding(4)
        Me.Group_Volume.Size = New System.Drawing.Size(468, 64)
        Me.Group_Volume.TabIndex = 96
        Me.Group_Volume.TabStop = False
        Me.Group_Volume.Text = "Set TV Volume"
        '
        'TxT_Set_Vol
        '
        Me.TxT_Set_Vol.Enabled = False
        Me.TxT_Set_Vol.Location = New System.Drawing.Point(28, 23)
        Me.TxT_Set_Vol.Margin = New System.Windows.Forms.Padding(4)
        Me.TxT_Set_Vol.Name = "TxT_Set_Vol"
        Me.TxT_Set_Vol.Size = New System.Drawing.Size(44, 22)
        Me.TxT_Set_Vol.TabIndex = 97
        Me.TxT_Set_Vol.Text = "0"
        Me.TxT_Set_Vol.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Track_Volume
        '
        Me.Track_Volume.AutoSize = False
        Me.Track_Volume.Location = New System.Drawing.Point(100, 22)
        Me.Track_Volume.Margin = New System.Windows.Forms.Padding(4)
        Me.Track_Volume.Maximum = 100
        Me.Track_Volume.Name = "Track_Volume"
        Me.Track_Volume.Size = New System.Drawing.Size(285, 28)
        Me.Track_Volume.SmallChange = 5
        Me.Track_Volume.TabIndex = 106
        Me.Track_Volume.TickFrequency = 10
        '
        'Button14
        '
        Me.Button14.Image = CType(resources.GetObject("Button14.Image"), System.Drawing.Image)
        Me.Button14.Location = New System.Drawing.Point(409, 21)
        Me.Button14.Margin = New System.Windows.Forms.Padding(4)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(35, 28)
        Me.Button14.TabIndex = 105
        Me.Button14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Enabled = False
        Me.Button10.Location = New System.Drawing.Point(8, 386)
        Me.Button10.Margin = New System.Windows.Forms.Padding(4)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(112, 28)
        Me.Button10.TabIndex = 103
        Me.Button10.Text = "Power-OFF"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Enabled = False
        Me.Button9.Location = New System.Drawing.Point(8, 356)
        Me.Button9.Margin = New System.Windows.Forms.Padding(4)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(112, 28)
        Me.Button9.TabIndex = 102
        Me.Button9.Text = "Power-ON "
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Btn_Check_In
        '
        Me.Btn_Check_In.Enabled = False
        Me.Btn_Check_In.Location = New System.Drawing.Point(368, 356)
        Me.Btn_Check_In.Margin = New System.Windows.Forms.Padding(4)
        Me.Btn_Check_In.Name = "Btn_Check_In"
        Me.Btn_Check_In.Size = New System.Drawing.Size(112, 28)
        Me.Btn_Check_In.TabIndex = 99
        Me.Btn_Check_In.Text = "Check-IN"
        Me.Btn_Check_In.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Enabled = False
        Me.Button5.Location = New System.Drawing.Point(128, 356)
        Me.Button5.Margin = New System.Windows.Forms.Padding(4)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(112, 28)
        Me.Button5.TabIndex = 98
        Me.Button5.Text = "Set Volume"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Enabled = False
        Me.Button4.Location = New System.Drawing.Point(248, 386)
        Me.Button4.Margin = New System.Windows.Forms.Padding(4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(112, 28)
        Me.Button4.TabIndex = 97
        Me.Button4.Text = "Message"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Enabled = False
        Me.Button2.Location = New System.Drawing.Point(128, 386)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(112, 28)
        Me.Button2.TabIndex = 96
        Me.Button2.Text = "Reboot"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Group_Guest_Name
        '
        Me.Group_Guest_Name.Controls.Add(Me.Cbo_Language)
        Me.Group_Guest_Name.Controls.Add(Me.Button12)
        Me.Group_Guest_Name.Controls.Add(Me.TxT_Guest_Name)
        Me.Group_Guest_Name.Enabled = False
        Me.Group_Guest_Name.Location = New System.Drawing.Point(12, 109)
        Me.Group_Guest_Name.Margin = New System.Windows.Forms.Padding(4)
        Me.Group_Guest_Name.Name = "Group_Guest_Name"
        Me.Group_Guest_Name.Padding = New System.Windows.Forms.Padding(4)
        Me.Group_Guest_Name.Size = New System.Drawing.Size(468, 62)
        Me.Group_Guest_Name.TabIndex = 94
        Me.Group_Guest_Name.TabStop = False
        Me.Group_Guest_Name.Text = "Guest Name"
        '
        'Cbo_Language
        '
        Me.Cbo_Language.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cbo_Language.FormattingEnabled = True
        Me.Cbo_Language.Location = New System.Drawing.Point(316, 20)
        Me.Cbo_Language.Margin = New System.Windows.Forms.Padding(4)
        Me.Cbo_Language.Name = "Cbo_Language"
        Me.Cbo_Language.Size = New System.Drawing.Size(71, 24)
        Me.Cbo_Language.TabIndex = 106
        '
        'Button12
        '
        Me.Button12.Image = CType(resources.GetObject("Button12.Image"), System.Drawing.Image)
        Me.Button12.Location = New System.Drawing.Point(409, 20)
        Me.Button12.Margin = New System.Windows.Forms.Padding(4)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(35, 28)
        Me.Button12.TabIndex = 105
        Me.Button12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button12.UseVisualStyleBackColor = True
        '
        'TxT_Guest_Name
        '
        Me.TxT_Guest_Name.Location = New System.Drawing.Point(23, 20)
        Me.TxT_Guest_Name.Margin = New System.Windows.Forms.Padding(4)
        Me.TxT_Guest_Name.Name = "TxT_Guest_Name"
        Me.TxT_Guest_Name.Size = New System.Drawing.Size(285, 22)
        Me.TxT_Guest_Name.TabIndex = 83
        Me.TxT_Guest_Name.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Room
        '
        Me.Label_Room.AutoSize = True
        Me.Label_Room.Font = New System.Drawing.Font("Verdana", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Room.ForeColor = System.Drawing.Color.Navy
        Me.Label_Room.Location = New System.Drawing.Point(279, 50)
        Me.Label_Room.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Room.Name = "Label_Room"
        Me.Label_Room.Size = New System.Drawing.Size(55, 23)
        Me.Label_Room.TabIndex = 83
        Me.Label_Room.Text = "XXX"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(152, 56)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 17)
        Me.Label3.TabIndex = 82
        Me.Label3.Text = "Room Selected"
        '
        'Button6
        '
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(934, 7)
        Me.Button6.Margin = New System.Windows.Forms.Padding(4)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(35, 28)
        Me.Button6.TabIndex = 113
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(742, 13)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 17)
        Me.Label2.TabIndex = 111
        Me.Label2.Text = "Trova Camera"
        '
        'Search_Room2
        '
        Me.Search_Room2.Location = New System.Drawing.Point(845, 10)
        Me.Search_Room2.Margin = New System.Windows.Forms.Padding(4)
        Me.Search_Room2.Name = "Search_Room2"
        Me.Search_Room2.Size = New System.Drawing.Size(79, 22)
        Me.Search_Room2.TabIndex = 112
        Me.Search_Room2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Pannello
        '
        Me.Pannello.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pannello.AutoScroll = True
        Me.Pannello.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.Pannello.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pannello.Location = New System.Drawing.Point(519, 39)
        Me.Pannello.Margin = New System.Windows.Forms.Padding(0)
        Me.Pannello.Name = "Pannello"
        Me.Pannello.Size = New System.Drawing.Size(451, 353)
        Me.Pannello.TabIndex = 114
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(516, 7)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(35, 28)
        Me.Button1.TabIndex = 106
        Me.ToolTip1.SetToolTip(Me.Button1, "UPDATE")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Rooms
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(976, 438)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Pannello)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Search_Room2)
        Me.Controls.Add(Me.GroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "Rooms"
        Me.Text = "Rooms"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Group_Message.ResumeLayout(False)
        Me.Group_Message.PerformLayout()
        Me.Group_Volume.ResumeLayout(False)
        Me.Group_Volume.PerformLayout()
        CType(Me.Track_Volume, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Guest_Name.ResumeLayout(False)
        Me.Group_Guest_Name.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label_guest_ID As Label
    Friend WithEvents Group_Message As GroupBox
    Friend WithEvents Button13 As Button
    Friend WithEvents Txt_Msg_Send As TextBox
    Friend WithEvents Group_Volume As GroupBox
    Friend WithEvents TxT_Set_Vol As TextBox
    Friend WithEvents Track_Volume As TrackBar
    Friend WithEvents Button14 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents Btn_Check_In As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Group_Guest_Name As GroupBox
    Friend WithEvents Cbo_Language As ComboBox
    Friend WithEvents Button12 As Button
    Friend WithEvents TxT_Guest_Name As TextBox
    Friend WithEvents Label_Room As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Button6 As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Search_Room2 As TextBox
    Friend WithEvents Pannello As FlowLayoutPanel
    Friend WithEvents Button1 As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Button3 As Button
End Class
