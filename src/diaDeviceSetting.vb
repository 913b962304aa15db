' Declares the fields of a designer-built Windows Forms dialog: labels, text boxes, combo boxes,
' group boxes and a table layout panel for entries suffixed _5, plus Boolean flags and integer
' arrays of segment address bounds. The arrays are kept separately for _1to4 and _5. Each control
' field is Friend WithEvents, so Handles clauses elsewhere in this partial class can bind to its
' events. Each control field stays Nothing until the designer setup code assigns it. The arrays
' are allocated when the form is constructed, and no declaration here reads or writes another.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class diaDeviceSetting
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each Label field is Nothing until the designer code creates it, so touching one earlier
    ''' raises a NullReferenceException.
    ''' </summary>
    Friend WithEvents Label137 As System.Windows.Forms.Label
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents Label139 As System.Windows.Forms.Label
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents Label141 As System.Windows.Forms.Label
    Friend WithEvents Label142 As System.Windows.Forms.Label
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents Label145 As System.Windows.Forms.Label
    ''' <summary>
    ''' Of the warning text boxes, only numbers 17 and 1 are declared.
    ''' </summary>
    Friend WithEvents txtWarning17_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtWarning1_5 As System.Windows.Forms.TextBox
    Friend WithEvents Label146 As System.Windows.Forms.Label
    Friend WithEvents Label147 As System.Windows.Forms.Label
    ''' <summary>
    ''' While no item is chosen, a ComboBox reports SelectedIndex as -1, so code reading it has to
    ''' handle that value.
    ''' </summary>
    Friend WithEvents cmbWarningQty_5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Fault text boxes are declared in pairs whose numbers differ by 16, from 32 and 16 down to 18
    ''' and 2. With 17 and 1 declared further down, every number from 1 to 32 has a box.
    ''' </summary>
    Friend WithEvents txtFault32_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFault16_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFault31_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFault15_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFault30_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFault14_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFault29_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFault13_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFault28_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFault12_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFault27_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFault11_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFault26_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFault10_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFault25_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFault9_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFault24_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFault8_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFault23_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFault7_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFault22_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFault6_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFault21_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFault5_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFault20_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFault4_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFault19_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFault3_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFault18_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFault2_5 As System.Windows.Forms.TextBox
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents Label151 As System.Windows.Forms.Label
    Friend WithEvents Label152 As System.Windows.Forms.Label
    Friend WithEvents Label153 As System.Windows.Forms.Label
    Friend WithEvents Label154 As System.Windows.Forms.Label
    Friend WithEvents Label155 As System.Windows.Forms.Label
    Friend WithEvents Label156 As System.Windows.Forms.Label
    Friend WithEvents Label157 As System.Windows.Forms.Label
    Friend WithEvents Label158 As System.Windows.Forms.Label
    Friend WithEvents Label159 As System.Windows.Forms.Label
    Friend WithEvents Label160 As System.Windows.Forms.Label
    Friend WithEvents Label161 As System.Windows.Forms.Label
    Friend WithEvents Label162 As System.Windows.Forms.Label
    Friend WithEvents Label163 As System.Windows.Forms.Label
    Friend WithEvents Label164 As System.Windows.Forms.Label
    Friend WithEvents Label165 As System.Windows.Forms.Label
    Friend WithEvents Label166 As System.Windows.Forms.Label
    Friend WithEvents Label167 As System.Windows.Forms.Label
    Friend WithEvents Label168 As System.Windows.Forms.Label
    Friend WithEvents Label169 As System.Windows.Forms.Label
    Friend WithEvents Label170 As System.Windows.Forms.Label
    Friend WithEvents Label171 As System.Windows.Forms.Label
    Friend WithEvents Label172 As System.Windows.Forms.Label
    Friend WithEvents Label173 As System.Windows.Forms.Label
    Friend WithEvents Label174 As System.Windows.Forms.Label
    Friend WithEvents Label175 As System.Windows.Forms.Label
    Friend WithEvents Label176 As System.Windows.Forms.Label
    Friend WithEvents Label177 As System.Windows.Forms.Label
    Friend WithEvents Label178 As System.Windows.Forms.Label
    ''' <summary>
    ''' These two complete the fault set, since 17 pairs with 1 under the same 16 offset.
    ''' </summary>
    Friend WithEvents txtFault17_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFault1_5 As System.Windows.Forms.TextBox
    Friend WithEvents Label179 As System.Windows.Forms.Label
    Friend WithEvents Label180 As System.Windows.Forms.Label
    ''' <summary>
    ''' Like cmbWarningQty_5, this combo box reports SelectedIndex as -1 until a choice is made.
    ''' </summary>
    Friend WithEvents cmbFaultQty_5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label181 As System.Windows.Forms.Label
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Rows and columns of a TableLayoutPanel are fixed by its designer settings. A child placed in
    ''' a new cell needs that cell to exist.
    ''' </summary>
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    ''' <summary>
    ''' Coil boxes pair a Start and an End by their first number, but their declaration order does
    ''' not follow the pairs.
    ''' </summary>
    Friend WithEvents txtCoilEnd1_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtCoilStart1_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtCoilStart2_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtCoilEnd2_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtCoilStart3_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtCoilEnd3_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtCoilStart4_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtCoilEnd4_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtCoilStart5_5 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Nothing here assigns this reference, so it stays Nothing until other code sets it. Any use
    ''' before then throws a NullReferenceException.
    ''' </summary>
    Private myParent As frmPCUtility

    ''' <summary>
    ''' Every flag starts as False. The _1to4 and _5 sets, and the input and holding flags within
    ''' each, are separate fields, so setting one leaves the others as they were.
    ''' </summary>
    Private Device_1to4_InputReg_Use6Bits As Boolean
    Private Device_1to4_HoldingReg_Use6Bits As Boolean

    ''' <summary>
    ''' These mirror the _1to4 flags above for the _5 side and likewise start False.
    ''' </summary>
    Private Device_5_InputReg_Use6Bits As Boolean
    Private Device_5_HoldingReg_Use6Bits As Boolean

    ''' <summary>
    ''' These arrays are indexed by segment number 1 to 10 (element 0 stays unused). Each Start
    ''' array has an End twin of the same size, so that one index names the same segment in each.
    ''' </summary>
    Private SegReadAddrStart_1to4(10) As Integer
    ''' <summary>
    ''' The bound (10) in Visual Basic is an upper index, so each array has 11 Integer elements,
    ''' indexes 0 to 10, all 0 at construction. Index 11 raises an IndexOutOfRangeException.
    ''' </summary>
    Private SegReadAddrEnd_1to4(10) As Integer
    ''' <summary>
    ''' Read and write segments keep their own start and end arrays. A segment's read range and
    ''' write range can therefore differ at the same index.
    ''' </summary>
    Private SegWriteAddrStart_1to4(10) As Integer
    Private SegWriteAddrEnd_1to4(10) As Integer

    ''' <summary>
    ''' The discrete and coil ranges are kept in their own arrays, apart from the register ranges
    ''' above. Each pair follows the same rule: sized together.
    ''' </summary>
    Private SegDiscreteAddrStart_1to4(10) As Integer
    ''' <summary>
    ''' Like the register arrays, this one holds 11 zeroed elements, and its index lines up with
    ''' SegDiscreteAddrStart_1to4.
    ''' </summary>
    Private SegDiscreteAddrEnd_1to4(10) As Integer

    ''' <summary>
    ''' Unit 5's arrays have the same shape as the _1to4 arrays but are independent of them. Filling
    ''' one set leaves the other unchanged.
    ''' </summary>

    Private SegDiscreteAddrStart_5(10) As Integer
    ''' <summary>
    ''' Same 0-to-10 index range as SegDiscreteAddrStart_5. A segment's start and end sit at the
    ''' same index in the two arrays.
    ''' </summary>
    Private SegDiscreteAddrEnd_5(10) As Integer
    ''' <summary>
    ''' The coil arrays for _5 follow the same start and end pairing as the discrete arrays above
    ''' them.
    ''' </summary>
    Private SegCoilAddrStart_5(10) As Integer
    Private SegCoilAddrEnd_5(10) As Integer

    ''' <summary>
    ''' All three flags are declared on one line and start as False. Nothing in these declarations
    ''' changes them.
    ''' </summary>
    Private Save_old, SaveAs_old, SaveAll_old As Boolean
End Class
