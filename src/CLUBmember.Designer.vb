<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CLUBmember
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CLUBmember))
        Me.Button5 = New System.Windows.Forms.Button
        Me.Firstcomm = New System.Windows.Forms.TextBox
        Me.Recom = New System.Windows.Forms.TextBox
        Me.txtNumberOfLivesInforce = New System.Windows.Forms.TextBox
        Me.txtNetLives = New System.Windows.Forms.TextBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.SfBM_fym = New System.Windows.Forms.TextBox
        Me.AchBM_fym = New System.Windows.Forms.TextBox
        Me.ReqdBM_fym = New System.Windows.Forms.TextBox
        Me.SfDM_fym = New System.Windows.Forms.TextBox
        Me.AchDM_fym = New System.Windows.Forms.TextBox
        Me.ReqdDM_fym = New System.Windows.Forms.TextBox
        Me.SfZM_fym = New System.Windows.Forms.TextBox
        Me.AchZM_fym = New System.Windows.Forms.TextBox
        Me.ReqdZM_fym = New System.Windows.Forms.TextBox
        Me.SfCM_fym = New System.Windows.Forms.TextBox
        Me.AchCM_fym = New System.Windows.Forms.TextBox
        Me.ReqdCM_fym = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.SfBM_rm = New System.Windows.Forms.TextBox
        Me.AchBM_rm = New System.Windows.Forms.TextBox
        Me.ReqdBM_rm = New System.Windows.Forms.TextBox
        Me.SfDM_rm = New System.Windows.Forms.TextBox
        Me.AchDM_rm = New System.Windows.Forms.TextBox
        Me.ReqdDM_rm = New System.Windows.Forms.TextBox
        Me.SfZM_rm = New System.Windows.Forms.TextBox
        Me.AchZM_rm = New System.Windows.Forms.TextBox
        Me.ReqdZM_rm = New System.Windows.Forms.TextBox
        Me.SfCM_rm = New System.Windows.Forms.TextBox
        Me.AchCM_rm = New System.Windows.Forms.TextBox
        Me.ReqdCM_rm = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.SfBM_Linf = New System.Windows.Forms.TextBox
        Me.AchBM_Linf = New System.Windows.Forms.TextBox
        Me.ReqdBM_Linf = New System.Windows.Forms.TextBox
        Me.SfDM_Linf = New System.Windows.Forms.TextBox
        Me.AchDM_Linf = New System.Windows.Forms.TextBox
        Me.ReqdDM_Linf = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.AchCM_Linf = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.SfBM_MINLIVES = New System.Windows.Forms.TextBox
        Me.AchBM_MINLIVES = New System.Windows.Forms.TextBox
        Me.ReqdBM_MINLIVES = New System.Windows.Forms.TextBox
        Me.SfDM_MINLIVES = New System.Windows.Forms.TextBox
        Me.AchDM_MINLIVES = New System.Windows.Forms.TextBox
        Me.ReqdDM_MINLIVES = New System.Windows.Forms.TextBox
        Me.SfZM_MINLIVES = New System.Windows.Forms.TextBox
        Me.AchZM_MINLIVES = New System.Windows.Forms.TextBox
        Me.ReqdZM_MINLIVES = New System.Windows.Forms.TextBox
        Me.SfCM_MINLIVES = New System.Windows.Forms.TextBox
        Me.AchCM_MINLIVES = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.SfZM_Linf = New System.Windows.Forms.TextBox
        Me.AchZM_Linf = New System.Windows.Forms.TextBox
        Me.ReqdZM_Linf = New System.Windows.Forms.TextBox
        Me.SfCM_Linf = New System.Windows.Forms.TextBox
        Me.SfDM_NL = New System.Windows.Forms.TextBox
        Me.AchDM_NL = New System.Windows.Forms.TextBox
        Me.ReqdDM_NL = New System.Windows.Forms.TextBox
        Me.SfZM_NL = New System.Windows.Forms.TextBox
        Me.AchZM_NL = New System.Windows.Forms.TextBox
        Me.ReqdZM_NL = New System.Windows.Forms.TextBox
        Me.SfCM_NL = New System.Windows.Forms.TextBox
        Me.AchCM_NL = New System.Windows.Forms.TextBox
        Me.ReqdCM_NL = New System.Windows.Forms.TextBox
        Me.ReqdCM_Linf = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.SfBM_NL = New System.Windows.Forms.TextBox
        Me.AchBM_NL = New System.Windows.Forms.TextBox
        Me.ReqdBM_NL = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.ReqdCM_MINLIVES = New System.Windows.Forms.TextBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(744, 263)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(129, 33)
        Me.Button5.TabIndex = 283
        Me.Button5.Text = "Button5"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Firstcomm
        '
        Me.Firstcomm.Location = New System.Drawing.Point(755, 191)
        Me.Firstcomm.Name = "Firstcomm"
        Me.Firstcomm.Size = New System.Drawing.Size(100, 20)
        Me.Firstcomm.TabIndex = 282
        '
        'Recom
        '
        Me.Recom.Location = New System.Drawing.Point(755, 149)
        Me.Recom.Name = "Recom"
        Me.Recom.Size = New System.Drawing.Size(100, 20)
        Me.Recom.TabIndex = 281
        '
        'txtNumberOfLivesInforce
        '
        Me.txtNumberOfLivesInforce.Location = New System.Drawing.Point(757, 100)
        Me.txtNumberOfLivesInforce.Name = "txtNumberOfLivesInforce"
        Me.txtNumberOfLivesInforce.Size = New System.Drawing.Size(100, 20)
        Me.txtNumberOfLivesInforce.TabIndex = 280
        '
        'txtNetLives
        '
        Me.txtNetLives.Location = New System.Drawing.Point(755, 51)
        Me.txtNetLives.Name = "txtNetLives"
        Me.txtNetLives.Size = New System.Drawing.Size(100, 20)
        Me.txtNetLives.TabIndex = 279
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.CadetBlue
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button4.Font = New System.Drawing.Font("Maiandra GD", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Location = New System.Drawing.Point(347, 470)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(326, 37)
        Me.Button4.TabIndex = 278
        Me.Button4.Text = "DM Club Membership Benefits"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.CadetBlue
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Font = New System.Drawing.Font("Maiandra GD", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(347, 426)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(326, 37)
        Me.Button3.TabIndex = 277
        Me.Button3.Text = "ZM Club Membership Benefits"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.CadetBlue
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Font = New System.Drawing.Font("Maiandra GD", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(347, 513)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(326, 37)
        Me.Button2.TabIndex = 276
        Me.Button2.Text = "BM Club Membership Benefits"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.CadetBlue
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("Maiandra GD", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(347, 381)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(325, 37)
        Me.Button1.TabIndex = 275
        Me.Button1.Text = "CM Club Membership Benefits"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.ForeColor = System.Drawing.Color.White
        Me.Label38.Location = New System.Drawing.Point(369, 283)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(47, 13)
        Me.Label38.TabIndex = 269
        Me.Label38.Text = "ZM Club"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.ForeColor = System.Drawing.Color.White
        Me.Label39.Location = New System.Drawing.Point(606, 227)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(26, 13)
        Me.Label39.TabIndex = 268
        Me.Label39.Text = "Diff."
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.ForeColor = System.Drawing.Color.White
        Me.Label40.Location = New System.Drawing.Point(449, 227)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(36, 13)
        Me.Label40.TabIndex = 267
        Me.Label40.Text = "Reqd."
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.ForeColor = System.Drawing.Color.White
        Me.Label41.Location = New System.Drawing.Point(369, 331)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(47, 13)
        Me.Label41.TabIndex = 266
        Me.Label41.Text = "BM Club"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.ForeColor = System.Drawing.Color.White
        Me.Label42.Location = New System.Drawing.Point(369, 305)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(48, 13)
        Me.Label42.TabIndex = 265
        Me.Label42.Text = "DM Club"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.ForeColor = System.Drawing.Color.White
        Me.Label43.Location = New System.Drawing.Point(369, 253)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(47, 13)
        Me.Label43.TabIndex = 264
        Me.Label43.Text = "CM Club"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.ForeColor = System.Drawing.Color.White
        Me.Label44.Location = New System.Drawing.Point(520, 227)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(52, 13)
        Me.Label44.TabIndex = 263
        Me.Label44.Text = "Achieved"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.ForeColor = System.Drawing.Color.White
        Me.Label45.Location = New System.Drawing.Point(369, 227)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(59, 13)
        Me.Label45.TabIndex = 262
        Me.Label45.Text = "Club Name"
        '
        'SfBM_fym
        '
        Me.SfBM_fym.Location = New System.Drawing.Point(599, 328)
        Me.SfBM_fym.Name = "SfBM_fym"
        Me.SfBM_fym.Size = New System.Drawing.Size(49, 20)
        Me.SfBM_fym.TabIndex = 261
        '
        'AchBM_fym
        '
        Me.AchBM_fym.Location = New System.Drawing.Point(522, 328)
        Me.AchBM_fym.Name = "AchBM_fym"
        Me.AchBM_fym.Size = New System.Drawing.Size(49, 20)
        Me.AchBM_fym.TabIndex = 260
        '
        'ReqdBM_fym
        '
        Me.ReqdBM_fym.Location = New System.Drawing.Point(447, 328)
        Me.ReqdBM_fym.Name = "ReqdBM_fym"
        Me.ReqdBM_fym.Size = New System.Drawing.Size(49, 20)
        Me.ReqdBM_fym.TabIndex = 259
        '
        'SfDM_fym
        '
        Me.SfDM_fym.Location = New System.Drawing.Point(599, 302)
        Me.SfDM_fym.Name = "SfDM_fym"
        Me.SfDM_fym.Size = New System.Drawing.Size(49, 20)
        Me.SfDM_fym.TabIndex = 258
        '
        'AchDM_fym
        '
        Me.AchDM_fym.Location = New System.Drawing.Point(522, 302)
        Me.AchDM_fym.Name = "AchDM_fym"
        Me.AchDM_fym.Size = New System.Drawing.Size(49, 20)
        Me.AchDM_fym.TabIndex = 257
        '
        'ReqdDM_fym
        '
        Me.ReqdDM_fym.Location = New System.Drawing.Point(447, 302)
        Me.ReqdDM_fym.Name = "ReqdDM_fym"
        Me.ReqdDM_fym.Size = New System.Drawing.Size(49, 20)
        Me.ReqdDM_fym.TabIndex = 256
        '
        'SfZM_fym
        '
        Me.SfZM_fym.Location = New System.Drawing.Point(599, 276)
        Me.SfZM_fym.Name = "SfZM_fym"
        Me.SfZM_fym.Size = New System.Drawing.Size(49, 20)
        Me.SfZM_fym.TabIndex = 255
        '
        'AchZM_fym
        '
        Me.AchZM_fym.Location = New System.Drawing.Point(522, 276)
        Me.AchZM_fym.Name = "AchZM_fym"
        Me.AchZM_fym.Size = New System.Drawing.Size(49, 20)
        Me.AchZM_fym.TabIndex = 254
        '
        'ReqdZM_fym
        '
        Me.ReqdZM_fym.Location = New System.Drawing.Point(447, 276)
        Me.ReqdZM_fym.Name = "ReqdZM_fym"
        Me.ReqdZM_fym.Size = New System.Drawing.Size(49, 20)
        Me.ReqdZM_fym.TabIndex = 253
        '
        'SfCM_fym
        '
        Me.SfCM_fym.Location = New System.Drawing.Point(599, 250)
        Me.SfCM_fym.Name = "SfCM_fym"
        Me.SfCM_fym.Size = New System.Drawing.Size(49, 20)
        Me.SfCM_fym.TabIndex = 252
        '
        'AchCM_fym
        '
        Me.AchCM_fym.Location = New System.Drawing.Point(522, 250)
        Me.AchCM_fym.Name = "AchCM_fym"
        Me.AchCM_fym.Size = New System.Drawing.Size(49, 20)
        Me.AchCM_fym.TabIndex = 251
        '
        'ReqdCM_fym
        '
        Me.ReqdCM_fym.Location = New System.Drawing.Point(447, 250)
        Me.ReqdCM_fym.Name = "ReqdCM_fym"
        Me.ReqdCM_fym.Size = New System.Drawing.Size(49, 20)
        Me.ReqdCM_fym.TabIndex = 250
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(369, 110)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(47, 13)
        Me.Label30.TabIndex = 249
        Me.Label30.Text = "ZM Club"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Location = New System.Drawing.Point(606, 54)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(26, 13)
        Me.Label31.TabIndex = 248
        Me.Label31.Text = "Diff."
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Location = New System.Drawing.Point(449, 54)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(36, 13)
        Me.Label32.TabIndex = 247
        Me.Label32.Text = "Reqd."
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(369, 158)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(47, 13)
        Me.Label33.TabIndex = 246
        Me.Label33.Text = "BM Club"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Location = New System.Drawing.Point(369, 132)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(48, 13)
        Me.Label34.TabIndex = 245
        Me.Label34.Text = "DM Club"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(369, 80)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(47, 13)
        Me.Label35.TabIndex = 244
        Me.Label35.Text = "CM Club"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(520, 54)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(52, 13)
        Me.Label36.TabIndex = 243
        Me.Label36.Text = "Achieved"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.ForeColor = System.Drawing.Color.White
        Me.Label37.Location = New System.Drawing.Point(369, 54)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(59, 13)
        Me.Label37.TabIndex = 242
        Me.Label37.Text = "Club Name"
        '
        'SfBM_rm
        '
        Me.SfBM_rm.Location = New System.Drawing.Point(599, 155)
        Me.SfBM_rm.Name = "SfBM_rm"
        Me.SfBM_rm.Size = New System.Drawing.Size(49, 20)
        Me.SfBM_rm.TabIndex = 241
        '
        'AchBM_rm
        '
        Me.AchBM_rm.Location = New System.Drawing.Point(522, 155)
        Me.AchBM_rm.Name = "AchBM_rm"
        Me.AchBM_rm.Size = New System.Drawing.Size(49, 20)
        Me.AchBM_rm.TabIndex = 240
        '
        'ReqdBM_rm
        '
        Me.ReqdBM_rm.Location = New System.Drawing.Point(447, 155)
        Me.ReqdBM_rm.Name = "ReqdBM_rm"
        Me.ReqdBM_rm.Size = New System.Drawing.Size(49, 20)
        Me.ReqdBM_rm.TabIndex = 239
        '
        'SfDM_rm
        '
        Me.SfDM_rm.Location = New System.Drawing.Point(599, 129)
        Me.SfDM_rm.Name = "SfDM_rm"
        Me.SfDM_rm.Size = New System.Drawing.Size(49, 20)
        Me.SfDM_rm.TabIndex = 238
        '
        'AchDM_rm
        '
        Me.AchDM_rm.Location = New System.Drawing.Point(522, 129)
        Me.AchDM_rm.Name = "AchDM_rm"
        Me.AchDM_rm.Size = New System.Drawing.Size(49, 20)
        Me.AchDM_rm.TabIndex = 237
        '
        'ReqdDM_rm
        '
        Me.ReqdDM_rm.Location = New System.Drawing.Point(447, 129)
        Me.ReqdDM_rm.Name = "ReqdDM_rm"
        Me.ReqdDM_rm.Size = New System.Drawing.Size(49, 20)
        Me.ReqdDM_rm.TabIndex = 236
        '
        'SfZM_rm
        '
        Me.SfZM_rm.Location = New System.Drawing.Point(599, 103)
        Me.SfZM_rm.Name = "SfZM_rm"
        Me.SfZM_rm.Size = New System.Drawing.Size(49, 20)
        Me.SfZM_rm.TabIndex = 235
        '
        'AchZM_rm
        '
        Me.AchZM_rm.Location = New System.Drawing.Point(522, 103)
        Me.AchZM_rm.Name = "AchZM_rm"
        Me.AchZM_rm.Size = New System.Drawing.Size(49, 20)
        Me.AchZM_rm.TabIndex = 234
        '
        'ReqdZM_rm
        '
        Me.ReqdZM_rm.Location = New System.Drawing.Point(447, 103)
        Me.ReqdZM_rm.Name = "ReqdZM_rm"
        Me.ReqdZM_rm.Size = New System.Drawing.Size(49, 20)
        Me.ReqdZM_rm.TabIndex = 233
        '
        'SfCM_rm
        '
        Me.SfCM_rm.Location = New System.Drawing.Point(599, 77)
        Me.SfCM_rm.Name = "SfCM_rm"
        Me.SfCM_rm.Size = New System.Drawing.Size(49, 20)
        Me.SfCM_rm.TabIndex = 232
        '
        'AchCM_rm
        '
        Me.AchCM_rm.Location = New System.Drawing.Point(522, 77)
        Me.AchCM_rm.Name = "AchCM_rm"
        Me.AchCM_rm.Size = New System.Drawing.Size(49, 20)
        Me.AchCM_rm.TabIndex = 231
        '
        'ReqdCM_rm
        '
        Me.ReqdCM_rm.Location = New System.Drawing.Point(447, 77)
        Me.ReqdCM_rm.Name = "ReqdCM_rm"
        Me.ReqdCM_rm.Size = New System.Drawing.Size(49, 20)
        Me.ReqdCM_rm.TabIndex = 230
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(18, 468)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(47, 13)
        Me.Label22.TabIndex = 229
        Me.Label22.Text = "ZM Club"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(272, 412)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(26, 13)
        Me.Label23.TabIndex = 228
        Me.Label23.Text = "Diff."
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(115, 412)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(36, 13)
        Me.Label24.TabIndex = 227
        Me.Label24.Text = "Reqd."
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(18, 516)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(47, 13)
        Me.Label25.TabIndex = 226
        Me.Label25.Text = "BM Club"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(18, 490)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(48, 13)
        Me.Label26.TabIndex = 225
        Me.Label26.Text = "DM Club"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(18, 438)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(47, 13)
        Me.Label27.TabIndex = 224
        Me.Label27.Text = "CM Club"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(186, 412)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(52, 13)
        Me.Label28.TabIndex = 223
        Me.Label28.Text = "Achieved"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(35, 412)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(59, 13)
        Me.Label29.TabIndex = 222
        Me.Label29.Text = "Club Name"
        '
        'SfBM_Linf
        '
        Me.SfBM_Linf.Location = New System.Drawing.Point(265, 513)
        Me.SfBM_Linf.Name = "SfBM_Linf"
        Me.SfBM_Linf.Size = New System.Drawing.Size(49, 20)
        Me.SfBM_Linf.TabIndex = 221
        '
        'AchBM_Linf
        '
        Me.AchBM_Linf.Location = New System.Drawing.Point(188, 513)
        Me.AchBM_Linf.Name = "AchBM_Linf"
        Me.AchBM_Linf.Size = New System.Drawing.Size(49, 20)
        Me.AchBM_Linf.TabIndex = 220
        '
        'ReqdBM_Linf
        '
        Me.ReqdBM_Linf.Location = New System.Drawing.Point(113, 513)
        Me.ReqdBM_Linf.Name = "ReqdBM_Linf"
        Me.ReqdBM_Linf.Size = New System.Drawing.Size(49, 20)
        Me.ReqdBM_Linf.TabIndex = 219
        '
        'SfDM_Linf
        '
        Me.SfDM_Linf.Location = New System.Drawing.Point(265, 487)
        Me.SfDM_Linf.Name = "SfDM_Linf"
        Me.SfDM_Linf.Size = New System.Drawing.Size(49, 20)
        Me.SfDM_Linf.TabIndex = 218
        '
        'AchDM_Linf
        '
        Me.AchDM_Linf.Location = New System.Drawing.Point(188, 487)
        Me.AchDM_Linf.Name = "AchDM_Linf"
        Me.AchDM_Linf.Size = New System.Drawing.Size(49, 20)
        Me.AchDM_Linf.TabIndex = 217
        '
        'ReqdDM_Linf
        '
        Me.ReqdDM_Linf.Location = New System.Drawing.Point(113, 487)
        Me.ReqdDM_Linf.Name = "ReqdDM_Linf"
        Me.ReqdDM_Linf.Size = New System.Drawing.Size(49, 20)
        Me.ReqdDM_Linf.TabIndex = 216
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.RosyBrown
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(51, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(214, 16)
        Me.Label1.TabIndex = 61
        Me.Label1.Text = "Minimum Net Number Of Lives"
        '
        'AchCM_Linf
        '
        Me.AchCM_Linf.Location = New System.Drawing.Point(188, 435)
        Me.AchCM_Linf.Name = "AchCM_Linf"
        Me.AchCM_Linf.Size = New System.Drawing.Size(49, 20)
        Me.AchCM_Linf.TabIndex = 211
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.RosyBrown
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(92, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(156, 16)
        Me.Label6.TabIndex = 66
        Me.Label6.Text = "Renewal Commission"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(18, 110)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(47, 13)
        Me.Label12.TabIndex = 188
        Me.Label12.Text = "ZM Club"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.RosyBrown
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(105, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 16)
        Me.Label9.TabIndex = 69
        Me.Label9.Text = "Lives Inforce"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(272, 54)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(26, 13)
        Me.Label11.TabIndex = 187
        Me.Label11.Text = "Diff."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(115, 54)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(36, 13)
        Me.Label10.TabIndex = 186
        Me.Label10.Text = "Reqd."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(18, 158)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 13)
        Me.Label8.TabIndex = 185
        Me.Label8.Text = "BM Club"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(18, 132)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 13)
        Me.Label5.TabIndex = 184
        Me.Label5.Text = "DM Club"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(18, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 13)
        Me.Label4.TabIndex = 183
        Me.Label4.Text = "CM Club"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(186, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 182
        Me.Label3.Text = "Achieved"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(35, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 181
        Me.Label2.Text = "Club Name"
        '
        'SfBM_MINLIVES
        '
        Me.SfBM_MINLIVES.Location = New System.Drawing.Point(265, 155)
        Me.SfBM_MINLIVES.Name = "SfBM_MINLIVES"
        Me.SfBM_MINLIVES.Size = New System.Drawing.Size(49, 20)
        Me.SfBM_MINLIVES.TabIndex = 180
        '
        'AchBM_MINLIVES
        '
        Me.AchBM_MINLIVES.Location = New System.Drawing.Point(188, 155)
        Me.AchBM_MINLIVES.Name = "AchBM_MINLIVES"
        Me.AchBM_MINLIVES.Size = New System.Drawing.Size(49, 20)
        Me.AchBM_MINLIVES.TabIndex = 179
        '
        'ReqdBM_MINLIVES
        '
        Me.ReqdBM_MINLIVES.Location = New System.Drawing.Point(113, 155)
        Me.ReqdBM_MINLIVES.Name = "ReqdBM_MINLIVES"
        Me.ReqdBM_MINLIVES.Size = New System.Drawing.Size(49, 20)
        Me.ReqdBM_MINLIVES.TabIndex = 178
        '
        'SfDM_MINLIVES
        '
        Me.SfDM_MINLIVES.Location = New System.Drawing.Point(265, 129)
        Me.SfDM_MINLIVES.Name = "SfDM_MINLIVES"
        Me.SfDM_MINLIVES.Size = New System.Drawing.Size(49, 20)
        Me.SfDM_MINLIVES.TabIndex = 177
        '
        'AchDM_MINLIVES
        '
        Me.AchDM_MINLIVES.Location = New System.Drawing.Point(188, 129)
        Me.AchDM_MINLIVES.Name = "AchDM_MINLIVES"
        Me.AchDM_MINLIVES.Size = New System.Drawing.Size(49, 20)
        Me.AchDM_MINLIVES.TabIndex = 176
        '
        'ReqdDM_MINLIVES
        '
        Me.ReqdDM_MINLIVES.Location = New System.Drawing.Point(113, 129)
        Me.ReqdDM_MINLIVES.Name = "ReqdDM_MINLIVES"
        Me.ReqdDM_MINLIVES.Size = New System.Drawing.Size(49, 20)
        Me.ReqdDM_MINLIVES.TabIndex = 175
        '
        'SfZM_MINLIVES
        '
        Me.SfZM_MINLIVES.Location = New System.Drawing.Point(265, 103)
        Me.SfZM_MINLIVES.Name = "SfZM_MINLIVES"
        Me.SfZM_MINLIVES.Size = New System.Drawing.Size(49, 20)
        Me.SfZM_MINLIVES.TabIndex = 174
        '
        'AchZM_MINLIVES
        '
        Me.AchZM_MINLIVES.Location = New System.Drawing.Point(188, 103)
        Me.AchZM_MINLIVES.Name = "AchZM_MINLIVES"
        Me.AchZM_MINLIVES.Size = New System.Drawing.Size(49, 20)
        Me.AchZM_MINLIVES.TabIndex = 173
        '
        'ReqdZM_MINLIVES
        '
        Me.ReqdZM_MINLIVES.Location = New System.Drawing.Point(113, 103)
        Me.ReqdZM_MINLIVES.Name = "ReqdZM_MINLIVES"
        Me.ReqdZM_MINLIVES.Size = New System.Drawing.Size(49, 20)
        Me.ReqdZM_MINLIVES.TabIndex = 172
        '
        'SfCM_MINLIVES
        '
        Me.SfCM_MINLIVES.Location = New System.Drawing.Point(265, 77)
        Me.SfCM_MINLIVES.Name = "SfCM_MINLIVES"
        Me.SfCM_MINLIVES.Size = New System.Drawing.Size(49, 20)
        Me.SfCM_MINLIVES.TabIndex = 171
        '
        'AchCM_MINLIVES
        '
        Me.AchCM_MINLIVES.Location = New System.Drawing.Point(188, 77)
        Me.AchCM_MINLIVES.Name = "AchCM_MINLIVES"
        Me.AchCM_MINLIVES.Size = New System.Drawing.Size(49, 20)
        Me.AchCM_MINLIVES.TabIndex = 170
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.RosyBrown
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(317, 174)
        Me.GroupBox1.TabIndex = 270
        Me.GroupBox1.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Location = New System.Drawing.Point(14, 201)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(317, 167)
        Me.GroupBox3.TabIndex = 272
        Me.GroupBox3.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.RosyBrown
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(81, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(150, 16)
        Me.Label13.TabIndex = 73
        Me.Label13.Text = "Net Number Of Lives"
        '
        'GroupBox5
        '
        Me.GroupBox5.Location = New System.Drawing.Point(347, 201)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(324, 167)
        Me.GroupBox5.TabIndex = 274
        Me.GroupBox5.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Location = New System.Drawing.Point(14, 381)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(317, 168)
        Me.GroupBox4.TabIndex = 273
        Me.GroupBox4.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Location = New System.Drawing.Point(347, 18)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(324, 172)
        Me.GroupBox2.TabIndex = 271
        Me.GroupBox2.TabStop = False
        '
        'SfZM_Linf
        '
        Me.SfZM_Linf.Location = New System.Drawing.Point(265, 461)
        Me.SfZM_Linf.Name = "SfZM_Linf"
        Me.SfZM_Linf.Size = New System.Drawing.Size(49, 20)
        Me.SfZM_Linf.TabIndex = 215
        '
        'AchZM_Linf
        '
        Me.AchZM_Linf.Location = New System.Drawing.Point(188, 461)
        Me.AchZM_Linf.Name = "AchZM_Linf"
        Me.AchZM_Linf.Size = New System.Drawing.Size(49, 20)
        Me.AchZM_Linf.TabIndex = 214
        '
        'ReqdZM_Linf
        '
        Me.ReqdZM_Linf.Location = New System.Drawing.Point(113, 461)
        Me.ReqdZM_Linf.Name = "ReqdZM_Linf"
        Me.ReqdZM_Linf.Size = New System.Drawing.Size(49, 20)
        Me.ReqdZM_Linf.TabIndex = 213
        '
        'SfCM_Linf
        '
        Me.SfCM_Linf.Location = New System.Drawing.Point(265, 435)
        Me.SfCM_Linf.Name = "SfCM_Linf"
        Me.SfCM_Linf.Size = New System.Drawing.Size(49, 20)
        Me.SfCM_Linf.TabIndex = 212
        '
        'SfDM_NL
        '
        Me.SfDM_NL.Location = New System.Drawing.Point(265, 296)
        Me.SfDM_NL.Name = "SfDM_NL"
        Me.SfDM_NL.Size = New System.Drawing.Size(49, 20)
        Me.SfDM_NL.TabIndex = 198
        '
        'AchDM_NL
        '
        Me.AchDM_NL.Location = New System.Drawing.Point(188, 296)
        Me.AchDM_NL.Name = "AchDM_NL"
        Me.AchDM_NL.Size = New System.Drawing.Size(49, 20)
        Me.AchDM_NL.TabIndex = 197
        '
        'ReqdDM_NL
        '
        Me.ReqdDM_NL.Location = New System.Drawing.Point(113, 296)
        Me.ReqdDM_NL.Name = "ReqdDM_NL"
        Me.ReqdDM_NL.Size = New System.Drawing.Size(49, 20)
        Me.ReqdDM_NL.TabIndex = 196
        '
        'SfZM_NL
        '
        Me.SfZM_NL.Location = New System.Drawing.Point(265, 270)
        Me.SfZM_NL.Name = "SfZM_NL"
        Me.SfZM_NL.Size = New System.Drawing.Size(49, 20)
        Me.SfZM_NL.TabIndex = 195
        '
        'AchZM_NL
        '
        Me.AchZM_NL.Location = New System.Drawing.Point(188, 270)
        Me.AchZM_NL.Name = "AchZM_NL"
        Me.AchZM_NL.Size = New System.Drawing.Size(49, 20)
        Me.AchZM_NL.TabIndex = 194
        '
        'ReqdZM_NL
        '
        Me.ReqdZM_NL.Location = New System.Drawing.Point(113, 270)
        Me.ReqdZM_NL.Name = "ReqdZM_NL"
        Me.ReqdZM_NL.Size = New System.Drawing.Size(49, 20)
        Me.ReqdZM_NL.TabIndex = 193
        '
        'SfCM_NL
        '
        Me.SfCM_NL.Location = New System.Drawing.Point(265, 244)
        Me.SfCM_NL.Name = "SfCM_NL"
        Me.SfCM_NL.Size = New System.Drawing.Size(49, 20)
        Me.SfCM_NL.TabIndex = 192
        '
        'AchCM_NL
        '
        Me.AchCM_NL.Location = New System.Drawing.Point(188, 244)
        Me.AchCM_NL.Name = "AchCM_NL"
        Me.AchCM_NL.Size = New System.Drawing.Size(49, 20)
        Me.AchCM_NL.TabIndex = 191
        '
        'ReqdCM_NL
        '
        Me.ReqdCM_NL.Location = New System.Drawing.Point(113, 244)
        Me.ReqdCM_NL.Name = "ReqdCM_NL"
        Me.ReqdCM_NL.Size = New System.Drawing.Size(49, 20)
        Me.ReqdCM_NL.TabIndex = 190
        '
        'ReqdCM_Linf
        '
        Me.ReqdCM_Linf.Location = New System.Drawing.Point(113, 435)
        Me.ReqdCM_Linf.Name = "ReqdCM_Linf"
        Me.ReqdCM_Linf.Size = New System.Drawing.Size(49, 20)
        Me.ReqdCM_Linf.TabIndex = 210
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(18, 277)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 13)
        Me.Label7.TabIndex = 209
        Me.Label7.Text = "ZM Club"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(272, 221)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(26, 13)
        Me.Label15.TabIndex = 208
        Me.Label15.Text = "Diff."
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(115, 221)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(36, 13)
        Me.Label16.TabIndex = 207
        Me.Label16.Text = "Reqd."
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(18, 325)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(47, 13)
        Me.Label17.TabIndex = 206
        Me.Label17.Text = "BM Club"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(18, 299)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(48, 13)
        Me.Label18.TabIndex = 205
        Me.Label18.Text = "DM Club"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(18, 247)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(47, 13)
        Me.Label19.TabIndex = 204
        Me.Label19.Text = "CM Club"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(186, 221)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(52, 13)
        Me.Label20.TabIndex = 203
        Me.Label20.Text = "Achieved"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(35, 221)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(59, 13)
        Me.Label21.TabIndex = 202
        Me.Label21.Text = "Club Name"
        '
        'SfBM_NL
        '
        Me.SfBM_NL.Location = New System.Drawing.Point(265, 322)
        Me.SfBM_NL.Name = "SfBM_NL"
        Me.SfBM_NL.Size = New System.Drawing.Size(49, 20)
        Me.SfBM_NL.TabIndex = 201
        '
        'AchBM_NL
        '
        Me.AchBM_NL.Location = New System.Drawing.Point(188, 322)
        Me.AchBM_NL.Name = "AchBM_NL"
        Me.AchBM_NL.Size = New System.Drawing.Size(49, 20)
        Me.AchBM_NL.TabIndex = 200
        '
        'ReqdBM_NL
        '
        Me.ReqdBM_NL.Location = New System.Drawing.Point(113, 322)
        Me.ReqdBM_NL.Name = "ReqdBM_NL"
        Me.ReqdBM_NL.Size = New System.Drawing.Size(49, 20)
        Me.ReqdBM_NL.TabIndex = 199
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(440, 201)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(163, 16)
        Me.Label14.TabIndex = 189
        Me.Label14.Text = "First Year Commission"
        '
        'ReqdCM_MINLIVES
        '
        Me.ReqdCM_MINLIVES.Location = New System.Drawing.Point(113, 77)
        Me.ReqdCM_MINLIVES.Name = "ReqdCM_MINLIVES"
        Me.ReqdCM_MINLIVES.Size = New System.Drawing.Size(49, 20)
        Me.ReqdCM_MINLIVES.TabIndex = 169
        '
        'CLUBmember
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.RosyBrown
        Me.ClientSize = New System.Drawing.Size(685, 563)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Firstcomm)
        Me.Controls.Add(Me.Recom)
        Me.Controls.Add(Me.txtNumberOfLivesInforce)
        Me.Controls.Add(Me.txtNetLives)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.SfBM_fym)
        Me.Controls.Add(Me.AchBM_fym)
        Me.Controls.Add(Me.ReqdBM_fym)
        Me.Controls.Add(Me.SfDM_fym)
        Me.Controls.Add(Me.AchDM_fym)
        Me.Controls.Add(Me.ReqdDM_fym)
        Me.Controls.Add(Me.SfZM_fym)
        Me.Controls.Add(Me.AchZM_fym)
        Me.Controls.Add(Me.ReqdZM_fym)
        Me.Controls.Add(Me.SfCM_fym)
        Me.Controls.Add(Me.AchCM_fym)
        Me.Controls.Add(Me.ReqdCM_fym)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.SfBM_rm)
        Me.Controls.Add(Me.AchBM_rm)
        Me.Controls.Add(Me.ReqdBM_rm)
        Me.Controls.Add(Me.SfDM_rm)
        Me.Controls.Add(Me.AchDM_rm)
        Me.Controls.Add(Me.ReqdDM_rm)
        Me.Controls.Add(Me.SfZM_rm)
        Me.Controls.Add(Me.AchZM_rm)
        Me.Controls.Add(Me.ReqdZM_rm)
        Me.Controls.Add(Me.SfCM_rm)
        Me.Controls.Add(Me.AchCM_rm)
        Me.Controls.Add(Me.ReqdCM_rm)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.SfBM_Linf)
        Me.Controls.Add(Me.AchBM_Linf)
        Me.Controls.Add(Me.ReqdBM_Linf)
        Me.Controls.Add(Me.SfDM_Linf)
        Me.Controls.Add(Me.AchDM_Linf)
        Me.Controls.Add(Me.ReqdDM_Linf)
        Me.Controls.Add(Me.AchCM_Linf)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.SfBM_MINLIVES)
        Me.Controls.Add(Me.AchBM_MINLIVES)
        Me.Controls.Add(Me.ReqdBM_MINLIVES)
        Me.Controls.Add(Me.SfDM_MINLIVES)
        Me.Controls.Add(Me.AchDM_MINLIVES)
        Me.Controls.Add(Me.ReqdDM_MINLIVES)
        Me.Controls.Add(Me.SfZM_MINLIVES)
        Me.Controls.Add(Me.AchZM_MINLIVES)
        Me.Controls.Add(Me.ReqdZM_MINLIVES)
        Me.Controls.Add(Me.SfCM_MINLIVES)
        Me.Controls.Add(Me.AchCM_MINLIVES)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.SfZM_Linf)
        Me.Controls.Add(Me.AchZM_Linf)
        Me.Controls.Add(Me.ReqdZM_Linf)
        Me.Controls.Add(Me.SfCM_Linf)
        Me.Controls.Add(Me.SfDM_NL)
        Me.Controls.Add(Me.AchDM_NL)
        Me.Controls.Add(Me.ReqdDM_NL)
        Me.Controls.Add(Me.SfZM_NL)
        Me.Controls.Add(Me.AchZM_NL)
        Me.Controls.Add(Me.ReqdZM_NL)
        Me.Controls.Add(Me.SfCM_NL)
        Me.Controls.Add(Me.AchCM_NL)
        Me.Controls.Add(Me.ReqdCM_NL)
        Me.Controls.Add(Me.ReqdCM_Linf)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.SfBM_NL)
        Me.Controls.Add(Me.AchBM_NL)
        Me.Controls.Add(Me.ReqdBM_NL)
        Me.Controls.Add(Me.ReqdCM_MINLIVES)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "CLUBmember"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Club Membership Eligibility"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Firstcomm As System.Windows.Forms.TextBox
    Friend WithEvents Recom As System.Windows.Forms.TextBox
    Friend WithEvents txtNumberOfLivesInforce As System.Windows.Forms.TextBox
    Friend WithEvents txtNetLives As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents SfBM_fym As System.Windows.Forms.TextBox
    Friend WithEvents AchBM_fym As System.Windows.Forms.TextBox
    Friend WithEvents ReqdBM_fym As System.Windows.Forms.TextBox
    Friend WithEvents SfDM_fym As System.Windows.Forms.TextBox
    Friend WithEvents AchDM_fym As System.Windows.Forms.TextBox
    Friend WithEvents ReqdDM_fym As System.Windows.Forms.TextBox
    Friend WithEvents SfZM_fym As System.Windows.Forms.TextBox
    Friend WithEvents AchZM_fym As System.Windows.Forms.TextBox
    Friend WithEvents ReqdZM_fym As System.Windows.Forms.TextBox
    Friend WithEvents SfCM_fym As System.Windows.Forms.TextBox
    Friend WithEvents AchCM_fym As System.Windows.Forms.TextBox
    Friend WithEvents ReqdCM_fym As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents SfBM_rm As System.Windows.Forms.TextBox
    Friend WithEvents AchBM_rm As System.Windows.Forms.TextBox
    Friend WithEvents ReqdBM_rm As System.Windows.Forms.TextBox
    Friend WithEvents SfDM_rm As System.Windows.Forms.TextBox
    Friend WithEvents AchDM_rm As System.Windows.Forms.TextBox
    Friend WithEvents ReqdDM_rm As System.Windows.Forms.TextBox
    Friend WithEvents SfZM_rm As System.Windows.Forms.TextBox
    Friend WithEvents AchZM_rm As System.Windows.Forms.TextBox
    Friend WithEvents ReqdZM_rm As System.Windows.Forms.TextBox
    Friend WithEvents SfCM_rm As System.Windows.Forms.TextBox
    Friend WithEvents AchCM_rm As System.Windows.Forms.TextBox
    Friend WithEvents ReqdCM_rm As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents SfBM_Linf As System.Windows.Forms.TextBox
    Friend WithEvents AchBM_Linf As System.Windows.Forms.TextBox
    Friend WithEvents ReqdBM_Linf As System.Windows.Forms.TextBox
    Friend WithEvents SfDM_Linf As System.Windows.Forms.TextBox
    Friend WithEvents AchDM_Linf As System.Windows.Forms.TextBox
    Friend WithEvents ReqdDM_Linf As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents AchCM_Linf As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SfBM_MINLIVES As System.Windows.Forms.TextBox
    Friend WithEvents AchBM_MINLIVES As System.Windows.Forms.TextBox
    Friend WithEvents ReqdBM_MINLIVES As System.Windows.Forms.TextBox
    Friend WithEvents SfDM_MINLIVES As System.Windows.Forms.TextBox
    Friend WithEvents AchDM_MINLIVES As System.Windows.Forms.TextBox
    Friend WithEvents ReqdDM_MINLIVES As System.Windows.Forms.TextBox
    Friend WithEvents SfZM_MINLIVES As System.Windows.Forms.TextBox
    Friend WithEvents AchZM_MINLIVES As System.Windows.Forms.TextBox
    Friend WithEvents ReqdZM_MINLIVES As System.Windows.Forms.TextBox
    Friend WithEvents SfCM_MINLIVES As System.Windows.Forms.TextBox
    Friend WithEvents AchCM_MINLIVES As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents SfZM_Linf As System.Windows.Forms.TextBox
    Friend WithEvents AchZM_Linf As System.Windows.Forms.TextBox
    Friend WithEvents ReqdZM_Linf As System.Windows.Forms.TextBox
    Friend WithEvents SfCM_Linf As System.Windows.Forms.TextBox
    Friend WithEvents SfDM_NL As System.Windows.Forms.TextBox
    Friend WithEvents AchDM_NL As System.Windows.Forms.TextBox
    Friend WithEvents ReqdDM_NL As System.Windows.Forms.TextBox
    Friend WithEvents SfZM_NL As System.Windows.Forms.TextBox
    Friend WithEvents AchZM_NL As System.Windows.Forms.TextBox
    Friend WithEvents ReqdZM_NL As System.Windows.Forms.TextBox
    Friend WithEvents SfCM_NL As System.Windows.Forms.TextBox
    Friend WithEvents AchCM_NL As System.Windows.Forms.TextBox
    Friend WithEvents ReqdCM_NL As System.Windows.Forms.TextBox
    Friend WithEvents ReqdCM_Linf As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents SfBM_NL As System.Windows.Forms.TextBox
    Friend WithEvents AchBM_NL As System.Windows.Forms.TextBox
    Friend WithEvents ReqdBM_NL As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ReqdCM_MINLIVES As System.Windows.Forms.TextBox
End Class
