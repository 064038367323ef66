<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChildPlan814
    Inherits ChildPlan815

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'ChildPlan814
        '
        Me.Name = "ChildPlan814"
        Me.Text = "Child Education 814"
        Me.ResumeLayout(False)

    End Sub
End Class
