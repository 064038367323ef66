<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainPageNew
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainPageNew))
        Me.btnPAP = New System.Windows.Forms.Button
        Me.btnPCP = New System.Windows.Forms.Button
        Me.btnPDP = New System.Windows.Forms.Button
        Me.btnPass = New System.Windows.Forms.Button
        Me.btnReReg = New System.Windows.Forms.Button
        Me.btnReg = New System.Windows.Forms.Button
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnIntimation = New System.Windows.Forms.Button
        Me.btnSaveLogo = New System.Windows.Forms.Button
        Me.btnPayment = New System.Windows.Forms.Button
        Me.btnFeed = New System.Windows.Forms.Button
        Me.btnWebsite = New System.Windows.Forms.Button
        Me.btnClubBene = New System.Windows.Forms.Button
        Me.btnClubElig = New System.Windows.Forms.Button
        Me.btnPlans = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnAbout = New System.Windows.Forms.Button
        Me.btnGST = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnPAP
        '
        Me.btnPAP.BackColor = System.Drawing.Color.DarkOrange
        Me.btnPAP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPAP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPAP.ForeColor = System.Drawing.Color.Black
        Me.btnPAP.Image = CType(resources.GetObject("btnPAP.Image"), System.Drawing.Image)
        Me.btnPAP.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPAP.Location = New System.Drawing.Point(12, 24)
        Me.btnPAP.Name = "btnPAP"
        Me.btnPAP.Size = New System.Drawing.Size(228, 60)
        Me.btnPAP.TabIndex = 1
        Me.btnPAP.Text = "   Perfect Agent Plus"
        Me.btnPAP.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPAP.UseVisualStyleBackColor = False
        '
        'btnPCP
        '
        Me.btnPCP.BackColor = System.Drawing.Color.LimeGreen
        Me.btnPCP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPCP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPCP.ForeColor = System.Drawing.Color.Black
        Me.btnPCP.Image = CType(resources.GetObject("btnPCP.Image"), System.Drawing.Image)
        Me.btnPCP.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPCP.Location = New System.Drawing.Point(246, 24)
        Me.btnPCP.Name = "btnPCP"
        Me.btnPCP.Size = New System.Drawing.Size(228, 60)
        Me.btnPCP.TabIndex = 2
        Me.btnPCP.Text = "   Perfect CLIA Plus"
        Me.btnPCP.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPCP.UseVisualStyleBackColor = False
        '
        'btnPDP
        '
        Me.btnPDP.BackColor = System.Drawing.Color.SandyBrown
        Me.btnPDP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPDP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPDP.ForeColor = System.Drawing.Color.Black
        Me.btnPDP.Image = CType(resources.GetObject("btnPDP.Image"), System.Drawing.Image)
        Me.btnPDP.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPDP.Location = New System.Drawing.Point(480, 24)
        Me.btnPDP.Name = "btnPDP"
        Me.btnPDP.Size = New System.Drawing.Size(228, 60)
        Me.btnPDP.TabIndex = 3
        Me.btnPDP.Text = "   Perfect DO Plus"
        Me.btnPDP.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPDP.UseVisualStyleBackColor = False
        '
        'btnPass
        '
        Me.btnPass.BackColor = System.Drawing.Color.DodgerBlue
        Me.btnPass.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPass.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPass.ForeColor = System.Drawing.Color.Black
        Me.btnPass.Image = CType(resources.GetObject("btnPass.Image"), System.Drawing.Image)
        Me.btnPass.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPass.Location = New System.Drawing.Point(479, 94)
        Me.btnPass.Name = "btnPass"
        Me.btnPass.Size = New System.Drawing.Size(228, 60)
        Me.btnPass.TabIndex = 6
        Me.btnPass.Text = "Password Change"
        Me.btnPass.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPass.UseVisualStyleBackColor = False
        '
        'btnReReg
        '
        Me.btnReReg.BackColor = System.Drawing.Color.Tan
        Me.btnReReg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReReg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReReg.ForeColor = System.Drawing.Color.Black
        Me.btnReReg.Image = CType(resources.GetObject("btnReReg.Image"), System.Drawing.Image)
        Me.btnReReg.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReReg.Location = New System.Drawing.Point(245, 94)
        Me.btnReReg.Name = "btnReReg"
        Me.btnReReg.Size = New System.Drawing.Size(228, 60)
        Me.btnReReg.TabIndex = 5
        Me.btnReReg.Text = "Re-Registration"
        Me.btnReReg.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnReReg.UseVisualStyleBackColor = False
        '
        'btnReg
        '
        Me.btnReg.BackColor = System.Drawing.Color.Yellow
        Me.btnReg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReg.ForeColor = System.Drawing.Color.Black
        Me.btnReg.Image = CType(resources.GetObject("btnReg.Image"), System.Drawing.Image)
        Me.btnReg.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReg.Location = New System.Drawing.Point(11, 94)
        Me.btnReg.Name = "btnReg"
        Me.btnReg.Size = New System.Drawing.Size(228, 60)
        Me.btnReg.TabIndex = 4
        Me.btnReg.Text = "Online Registration"
        Me.btnReg.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnReg.UseVisualStyleBackColor = False
        '
        'btnUpdate
        '
        Me.btnUpdate.BackColor = System.Drawing.Color.Aqua
        Me.btnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.ForeColor = System.Drawing.Color.Black
        Me.btnUpdate.Image = CType(resources.GetObject("btnUpdate.Image"), System.Drawing.Image)
        Me.btnUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdate.Location = New System.Drawing.Point(479, 164)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(228, 60)
        Me.btnUpdate.TabIndex = 9
        Me.btnUpdate.Text = "Update Software"
        Me.btnUpdate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnUpdate.UseVisualStyleBackColor = False
        '
        'btnIntimation
        '
        Me.btnIntimation.BackColor = System.Drawing.Color.Violet
        Me.btnIntimation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIntimation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIntimation.ForeColor = System.Drawing.Color.Black
        Me.btnIntimation.Image = CType(resources.GetObject("btnIntimation.Image"), System.Drawing.Image)
        Me.btnIntimation.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnIntimation.Location = New System.Drawing.Point(245, 164)
        Me.btnIntimation.Name = "btnIntimation"
        Me.btnIntimation.Size = New System.Drawing.Size(228, 60)
        Me.btnIntimation.TabIndex = 8
        Me.btnIntimation.Text = "Intimation"
        Me.btnIntimation.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnIntimation.UseVisualStyleBackColor = False
        '
        'btnSaveLogo
        '
        Me.btnSaveLogo.BackColor = System.Drawing.Color.Lime
        Me.btnSaveLogo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveLogo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveLogo.ForeColor = System.Drawing.Color.Black
        Me.btnSaveLogo.Image = CType(resources.GetObject("btnSaveLogo.Image"), System.Drawing.Image)
        Me.btnSaveLogo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveLogo.Location = New System.Drawing.Point(11, 164)
        Me.btnSaveLogo.Name = "btnSaveLogo"
        Me.btnSaveLogo.Size = New System.Drawing.Size(228, 60)
        Me.btnSaveLogo.TabIndex = 7
        Me.btnSaveLogo.Text = "Save Logo"
        Me.btnSaveLogo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSaveLogo.UseVisualStyleBackColor = False
        '
        'btnPayment
        '
        Me.btnPayment.BackColor = System.Drawing.Color.Chocolate
        Me.btnPayment.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPayment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPayment.ForeColor = System.Drawing.Color.Black
        Me.btnPayment.Image = CType(resources.GetObject("btnPayment.Image"), System.Drawing.Image)
        Me.btnPayment.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPayment.Location = New System.Drawing.Point(479, 234)
        Me.btnPayment.Name = "btnPayment"
        Me.btnPayment.Size = New System.Drawing.Size(228, 60)
        Me.btnPayment.TabIndex = 12
        Me.btnPayment.Text = "Online Payment"
        Me.btnPayment.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPayment.UseVisualStyleBackColor = False
        '
        'btnFeed
        '
        Me.btnFeed.BackColor = System.Drawing.Color.Orange
        Me.btnFeed.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFeed.ForeColor = System.Drawing.Color.Black
        Me.btnFeed.Image = CType(resources.GetObject("btnFeed.Image"), System.Drawing.Image)
        Me.btnFeed.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFeed.Location = New System.Drawing.Point(245, 234)
        Me.btnFeed.Name = "btnFeed"
        Me.btnFeed.Size = New System.Drawing.Size(228, 60)
        Me.btnFeed.TabIndex = 11
        Me.btnFeed.Text = "Software Feedback"
        Me.btnFeed.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFeed.UseVisualStyleBackColor = False
        '
        'btnWebsite
        '
        Me.btnWebsite.BackColor = System.Drawing.Color.SeaGreen
        Me.btnWebsite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWebsite.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWebsite.ForeColor = System.Drawing.Color.Black
        Me.btnWebsite.Image = CType(resources.GetObject("btnWebsite.Image"), System.Drawing.Image)
        Me.btnWebsite.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnWebsite.Location = New System.Drawing.Point(11, 234)
        Me.btnWebsite.Name = "btnWebsite"
        Me.btnWebsite.Size = New System.Drawing.Size(228, 60)
        Me.btnWebsite.TabIndex = 10
        Me.btnWebsite.Text = "Visit Website"
        Me.btnWebsite.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnWebsite.UseVisualStyleBackColor = False
        '
        'btnClubBene
        '
        Me.btnClubBene.BackColor = System.Drawing.Color.Tomato
        Me.btnClubBene.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClubBene.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClubBene.ForeColor = System.Drawing.Color.Black
        Me.btnClubBene.Image = CType(resources.GetObject("btnClubBene.Image"), System.Drawing.Image)
        Me.btnClubBene.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClubBene.Location = New System.Drawing.Point(479, 304)
        Me.btnClubBene.Name = "btnClubBene"
        Me.btnClubBene.Size = New System.Drawing.Size(228, 60)
        Me.btnClubBene.TabIndex = 15
        Me.btnClubBene.Text = "Club Membership Benefits"
        Me.btnClubBene.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClubBene.UseVisualStyleBackColor = False
        '
        'btnClubElig
        '
        Me.btnClubElig.BackColor = System.Drawing.Color.LawnGreen
        Me.btnClubElig.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClubElig.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClubElig.ForeColor = System.Drawing.Color.Black
        Me.btnClubElig.Image = CType(resources.GetObject("btnClubElig.Image"), System.Drawing.Image)
        Me.btnClubElig.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClubElig.Location = New System.Drawing.Point(245, 304)
        Me.btnClubElig.Name = "btnClubElig"
        Me.btnClubElig.Size = New System.Drawing.Size(228, 60)
        Me.btnClubElig.TabIndex = 14
        Me.btnClubElig.Text = "Club Membership Eligibility"
        Me.btnClubElig.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClubElig.UseVisualStyleBackColor = False
        '
        'btnPlans
        '
        Me.btnPlans.BackColor = System.Drawing.Color.Khaki
        Me.btnPlans.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlans.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlans.ForeColor = System.Drawing.Color.Black
        Me.btnPlans.Image = CType(resources.GetObject("btnPlans.Image"), System.Drawing.Image)
        Me.btnPlans.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPlans.Location = New System.Drawing.Point(11, 304)
        Me.btnPlans.Name = "btnPlans"
        Me.btnPlans.Size = New System.Drawing.Size(228, 60)
        Me.btnPlans.TabIndex = 13
        Me.btnPlans.Text = "All Plan Summary"
        Me.btnPlans.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPlans.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.DarkGray
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ForeColor = System.Drawing.Color.Black
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.Location = New System.Drawing.Point(479, 374)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(228, 60)
        Me.btnExit.TabIndex = 18
        Me.btnExit.Text = "              Exit"
        Me.btnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'btnAbout
        '
        Me.btnAbout.BackColor = System.Drawing.Color.HotPink
        Me.btnAbout.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAbout.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbout.ForeColor = System.Drawing.Color.Black
        Me.btnAbout.Image = CType(resources.GetObject("btnAbout.Image"), System.Drawing.Image)
        Me.btnAbout.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAbout.Location = New System.Drawing.Point(245, 374)
        Me.btnAbout.Name = "btnAbout"
        Me.btnAbout.Size = New System.Drawing.Size(228, 60)
        Me.btnAbout.TabIndex = 17
        Me.btnAbout.Text = "About Us"
        Me.btnAbout.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAbout.UseVisualStyleBackColor = False
        '
        'btnGST
        '
        Me.btnGST.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.btnGST.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGST.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGST.ForeColor = System.Drawing.Color.Black
        Me.btnGST.Image = CType(resources.GetObject("btnGST.Image"), System.Drawing.Image)
        Me.btnGST.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGST.Location = New System.Drawing.Point(11, 374)
        Me.btnGST.Name = "btnGST"
        Me.btnGST.Size = New System.Drawing.Size(228, 60)
        Me.btnGST.TabIndex = 16
        Me.btnGST.Text = "GST On Premium"
        Me.btnGST.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnGST.UseVisualStyleBackColor = False
        '
        'MainPageNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(718, 462)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnAbout)
        Me.Controls.Add(Me.btnGST)
        Me.Controls.Add(Me.btnClubBene)
        Me.Controls.Add(Me.btnClubElig)
        Me.Controls.Add(Me.btnPlans)
        Me.Controls.Add(Me.btnPayment)
        Me.Controls.Add(Me.btnFeed)
        Me.Controls.Add(Me.btnWebsite)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.btnIntimation)
        Me.Controls.Add(Me.btnSaveLogo)
        Me.Controls.Add(Me.btnPass)
        Me.Controls.Add(Me.btnReReg)
        Me.Controls.Add(Me.btnReg)
        Me.Controls.Add(Me.btnPDP)
        Me.Controls.Add(Me.btnPCP)
        Me.Controls.Add(Me.btnPAP)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "MainPageNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Papps"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnPAP As System.Windows.Forms.Button
    Friend WithEvents btnPCP As System.Windows.Forms.Button
    Friend WithEvents btnPDP As System.Windows.Forms.Button
    Friend WithEvents btnPass As System.Windows.Forms.Button
    Friend WithEvents btnReReg As System.Windows.Forms.Button
    Friend WithEvents btnReg As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnIntimation As System.Windows.Forms.Button
    Friend WithEvents btnSaveLogo As System.Windows.Forms.Button
    Friend WithEvents btnPayment As System.Windows.Forms.Button
    Friend WithEvents btnFeed As System.Windows.Forms.Button
    Friend WithEvents btnWebsite As System.Windows.Forms.Button
    Friend WithEvents btnClubBene As System.Windows.Forms.Button
    Friend WithEvents btnClubElig As System.Windows.Forms.Button
    Friend WithEvents btnPlans As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnAbout As System.Windows.Forms.Button
    Friend WithEvents btnGST As System.Windows.Forms.Button
End Class
