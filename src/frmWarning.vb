''' <summary>
''' Keeps check boxes for each device's warning inputs in step with the parent form's WarningInput_g
''' table, in both directions. Loading clears the five group boxes and adds one box per configured
''' warning, tagged device*100+index so the CheckedChanged handler writes to the matching cell. Each
''' timer tick rebuilds the boxes if the shared changed flag is set, then copies the parent's values
''' into them.
''' </summary>
Public Class frmWarning
    ''' <summary>
    ''' Shared by all instances; setting it True makes the next timer tick rebuild the boxes.
    ''' </summary>
    Public Shared changed As Boolean = False
    Dim myParant As frmPCUtility
    ''' <summary>
    ''' Indexed by device 0 to 4 and warning input 0 to 31.
    ''' </summary>
    Private WarningIN(4, 31) As CheckBox
    Public Sub New(ByVal var As frmPCUtility)
        InitializeComponent()
        myParant = var
        AddHandler Me.Load, AddressOf frmWarning_Load
    End Sub
    Private Sub Warning_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim current As CheckBox = sender
        ' A tag of 203 decodes to device 2, input 3.
        Dim inputN As Integer = current.Tag
        myParant.WarningInput_g((inputN \ 100), (inputN Mod 100)) = current.Checked
    End Sub
    ''' <summary>
    ''' Make one named check box per configured warning input of each device
    ''' </summary>
    Private Sub frmWarning_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim grpWarning() As GroupBox = {grpDevice1Warning, grpDevice2Warning, grpDevice3Warning, grpDevice4Warning, grpDevice5Warning}
        Dim qty As Integer
        For Each grp As GroupBox In grpWarning
            grp.Controls.Clear()
        Next
        For i As Integer = 0 To myParant.ConFigDevice.DeviceQty - 1
            ' Devices 0 to 3 use the _1to4 count and names; device 4 uses the _5 ones.
            qty = IIf(i < 4, myParant.ConFigDevice.WarningQty_1to4, myParant.ConFigDevice.WarningQty_5)
            For i2 As Integer = 0 To qty - 1
                Dim ck As New CheckBox
                ck.Text = CallByName(myParant.ConFigDevice, "Warning1Name" & (i2 + 1) & IIf(i < 4, "_1to4", "_5"), CallType.Get)
                ck.Tag = i * 100 + i2
                ' Columns of eight: input 9 lands in column 1, row 1, at x 150, y 43.
                ck.SetBounds(10 + (i2 \ 8) * 140, 18 + (i2 Mod 8) * 25, 135, 22)
                AddHandler ck.CheckedChanged, AddressOf Warning_CheckedChanged
                grpWarning(i).Controls.Add(ck)
                WarningIN(i, i2) = ck
            Next
        Next
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If changed Then
            changed = False
            frmWarning_Load(Me, EventArgs.Empty)
        End If
        For i As Integer = 0 To myParant.ConFigDevice.DeviceQty - 1
            If (i < 4) Then
                For i2 As Integer = 0 To myParant.ConFigDevice.WarningQty_1to4 - 1
                    ' Setting Checked raises CheckedChanged, which writes the same value back to
                    ' WarningInput_g.
                    WarningIN(i, i2).Checked = myParant.WarningInput_g(i, i2)
                Next
            Else
                For i2 As Integer = 0 To myParant.ConFigDevice.WarningQty_5 - 1
                    WarningIN(i, i2).Checked = myParant.WarningInput_g(i, i2)
                Next
            End If
        Next
    End Sub
End Class
