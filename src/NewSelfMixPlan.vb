Imports System.Data.SQLite
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class NewSelfMixPlan
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these controls reachable from any code in the same assembly. WithEvents lets a
    ''' Handles clause in this class bind to them: assigning a new control to the field moves those
    ''' handlers to it, and assigning Nothing detaches them.
    ''' </summary>
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    ''' <summary>
    ''' TextBox.Text is a String, so numbers typed here must be converted before arithmetic. For
    ''' example, CDbl("") throws InvalidCastException, while Val("") returns 0 and Val("12abc")
    ''' returns 12.
    ''' </summary>
    Friend WithEvents txtTSA As System.Windows.Forms.TextBox
    Friend WithEvents txtTY As System.Windows.Forms.TextBox
    Friend WithEvents txtTS As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Text such as "1,250.50" shown here does not convert back through Val. Val recognises only a
    ''' period as the decimal sign and stops at the comma, so it returns 1.
    ''' </summary>
    Friend WithEvents txtGTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    ''' <summary>
    ''' Setting a Panel's Visible or Enabled to False also applies to every control placed inside
    ''' it. A child cannot be shown on its own while its panel is hidden.
    ''' </summary>
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents PnelReturn As System.Windows.Forms.Panel
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    ''' <summary>
    ''' When nothing is chosen, SelectedIndex is -1 and SelectedItem is Nothing, so calling
    ''' SelectedItem.ToString() at that moment throws NullReferenceException.
    ''' </summary>
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Setting Checked in code raises CheckedChanged just as a user click does, so a handler runs
    ''' for programmatic changes too.
    ''' </summary>
    Friend WithEvents MatValShow As System.Windows.Forms.CheckBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    ''' <summary>
    ''' With the DropDown style, Text can hold typed text that matches no entry in Items. Setting
    ''' SelectedIndex in code raises SelectedIndexChanged.
    ''' </summary>
    Friend WithEvents SO2 As System.Windows.Forms.ComboBox
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents Label37 As System.Windows.Forms.Label
    ''' <summary>
    ''' The same String-to-number rules as the other text boxes apply to txtMat2 and txtProAmount.
    ''' </summary>
    Friend WithEvents txtMat2 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtProAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Button's Click fires on a mouse click or on keyboard activation, and PerformClick raises
    ''' the same event from code.
    ''' </summary>
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    ''' <summary>
    ''' The PWB group has five text boxes with the prefixes Sgl, Ecs, Qly, Hly and Yly, plus one
    ''' check box. The TR, AD and CIR groups repeat these five prefixes and add a Sa box and a check
    ''' box ending in SA, which PWB lacks among these fields.
    ''' </summary>
    Friend WithEvents txtSglPWB As System.Windows.Forms.TextBox
    Friend WithEvents txtEcsPWB As System.Windows.Forms.TextBox
    Friend WithEvents txtQlyPWB As System.Windows.Forms.TextBox
    Friend WithEvents txtHlyPWB As System.Windows.Forms.TextBox
    Friend WithEvents txtYlyPWB As System.Windows.Forms.TextBox
    Friend WithEvents CheckPWB As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The TR group follows the five-prefix pattern plus txtSaTR and CheckTRSA. Keep all groups
    ''' aligned when adding a prefix.
    ''' </summary>
    Friend WithEvents txtSglTR As System.Windows.Forms.TextBox
    Friend WithEvents txtEcsTR As System.Windows.Forms.TextBox
    Friend WithEvents txtQlyTR As System.Windows.Forms.TextBox
    Friend WithEvents txtHlyTR As System.Windows.Forms.TextBox
    Friend WithEvents txtYlyTR As System.Windows.Forms.TextBox
    Friend WithEvents txtSaTR As System.Windows.Forms.TextBox
    Friend WithEvents CheckTRSA As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A cell in a text box column holds an Object. CDbl(Nothing) gives 0, but CDbl(DBNull.Value)
    ''' throws InvalidCastException, so test for DBNull before converting.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn37 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn36 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column36 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column37 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column38 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column40 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column41 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column42 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column43 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Field names say nothing about on-screen order, which comes from DisplayIndex. Lookup by
    ''' string uses each column's Name property, which can differ from the field name.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' lbl834 and ComboFor834 form a label and combo pair. ComboFor834 has the same empty-selection
    ''' behaviour as ComboBox1.
    ''' </summary>
    Friend WithEvents lbl834 As System.Windows.Forms.Label
    Friend WithEvents ComboFor834 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' This grid follows the same new-row rule as the other grids on the form.
    ''' </summary>
    Friend WithEvents DataGridView1Pen As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' These columns follow the same DBNull rule as the columns declared above.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The AD group repeats the TR layout: five prefixed boxes, txtSaAD and CheckADSA.
    ''' </summary>
    Friend WithEvents txtSglAD As System.Windows.Forms.TextBox
    Friend WithEvents txtEcsAD As System.Windows.Forms.TextBox
    Friend WithEvents txtQlyAD As System.Windows.Forms.TextBox
    Friend WithEvents txtHlyAD As System.Windows.Forms.TextBox
    Friend WithEvents txtYlyAD As System.Windows.Forms.TextBox
    Friend WithEvents txtSaAD As System.Windows.Forms.TextBox
    Friend WithEvents CheckADSA As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' ComboFor905 and lbl905 form a second label and combo pair. Reading SelectedItem from
    ''' ComboFor905 needs the same Nothing check as ComboBox1.
    ''' </summary>
    Friend WithEvents ComboFor905 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl905 As System.Windows.Forms.Label
    ''' <summary>
    ''' Under the default Option Compare Binary, comparing ComboSex.Text with a literal is
    ''' case-sensitive, so "Male" = "male" is False.
    ''' </summary>
    Friend WithEvents lblSex As System.Windows.Forms.Label
    Friend WithEvents ComboSex As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Controls placed inside CirPanel hide and disable with it.
    ''' </summary>
    Friend WithEvents CirPanel As System.Windows.Forms.Panel
    ''' <summary>
    ''' The CIR fields are declared in a different order from the other groups. Declaration order
    ''' has no effect on tab order, which comes from each control's TabIndex.
    ''' </summary>
    Friend WithEvents txtEcsCIR As System.Windows.Forms.TextBox
    Friend WithEvents CheckCirSA As System.Windows.Forms.CheckBox
    Friend WithEvents txtSaCIR As System.Windows.Forms.TextBox
    Friend WithEvents txtYlyCIR As System.Windows.Forms.TextBox
    Friend WithEvents txtHlyCIR As System.Windows.Forms.TextBox
    Friend WithEvents txtQlyCIR As System.Windows.Forms.TextBox
    Friend WithEvents txtSglCIR As System.Windows.Forms.TextBox
    ''' <summary>
    ''' txtTP holds text like the other boxes, and Label39 changes nothing by itself.
    ''' </summary>
    Friend WithEvents txtTP As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label

    ''' <summary>
    ''' Page is Private to this form and starts at 0, not 1. Any code that counts pages from 1 must
    ''' set it first.
    ''' </summary>
    Dim Page As Integer

#Region "Variable Declaration"

    'VaribleDeclaration
    Dim DOBEnteredBit As Boolean
    ''' <summary>
    ''' Like the DOB flag declared just above, this flag is Private and starts False when the form
    ''' is created. It stays False until code in this class sets it.
    ''' </summary>
    Dim AGEEnteredBit As Boolean
    ''' <summary>
    ''' The three entry flags are separate Booleans, so they can hold any combination of True and
    ''' False at once.
    ''' </summary>
    Dim DOCEnteredBit As Boolean
    ''' <summary>
    ''' If a Double is ever assigned to this Integer, Visual Basic rounds half to even, so 34.5
    ''' becomes 34 and 35.5 becomes 36. Do not expect the fraction to be truncated.
    ''' </summary>
    Dim Pro_age As Integer
    ''' <summary>
    ''' The rate fields are class-level Dim, so they are Private and start at 0.0. Any premium
    ''' multiplied by a rate before it is set comes out as 0; for example, 100000 * 0.0 = 0.
    ''' </summary>
    Dim TRiderRate As Double
    ''' <summary>
    ''' Dividing by a Double rate of zero with "/" does not throw. 100 / 0.0 gives Infinity, and 0.0
    ''' / 0.0 gives NaN, which compares unequal even to itself. TRiderRate behaves the same way.
    ''' </summary>
    Dim CirRate As Double
    ''' <summary>
    ''' Double is binary floating point, so sums of rate products can carry tiny errors, such as 0.1
    ''' + 0.2 = 0.30000000000000004. Round before comparing or showing amounts.
    ''' </summary>
    Dim PWBrate As Double
#End Region
End Class
