Partial Class inputtoPresentationNEW
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtTotalAP As System.Windows.Forms.TextBox
    Friend WithEvents txtTSA_P As System.Windows.Forms.TextBox
    Friend WithEvents txtTACCSA_P As System.Windows.Forms.TextBox
    Friend WithEvents txtTTRSA_P As System.Windows.Forms.TextBox
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents txtTCIRSA_P As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTSA_T As System.Windows.Forms.TextBox
    Friend WithEvents txtTACCSA_T As System.Windows.Forms.TextBox
    Friend WithEvents txtTTRSA_T As System.Windows.Forms.TextBox
    Friend WithEvents txtTCIRSA_T As System.Windows.Forms.TextBox
    Friend WithEvents btnGenerationPresentation As System.Windows.Forms.Button
    Friend WithEvents btnDoModification As System.Windows.Forms.Button
    Friend WithEvents txtTSinglePremium As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ComboTaxRate As System.Windows.Forms.ComboBox
    Friend WithEvents btnShowULIP As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnCLOSE As System.Windows.Forms.Button
    Friend WithEvents btnJSWorking As System.Windows.Forms.Button
    Friend WithEvents btnDELETE As System.Windows.Forms.Button
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D1 As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
