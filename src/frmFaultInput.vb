' Builds one check box for each configured fault and discrete input of up to five devices, laid
' out in group boxes, and keeps them in step with the parent form's input arrays. Ticking a box
' writes into the parent's FaultInput_g or DigitalInput_g through tag-encoded indexes. Each timer
' tick copies the parent's fault states back onto the fault boxes. When the shared changed flag is
' set, the boxes are rebuilt from the parent's current configuration first.
Imports WSMBS

Public Class frmFaultInput
    ''' <summary>
    ''' Shared, so code outside this instance can set it; the next timer tick clears it and rebuilds
    ''' every check box.
    ''' </summary>
    Public Shared changed As Boolean = False
    Private myParant As frmPCUtility
    ''' <summary>
    ''' Indexed by device (0 to 4) and input number; entries past a device's configured count stay
    ''' Nothing.
    ''' </summary>
    Dim FaultIN(0 To 4, 0 To 31) As CheckBox
    Dim DiscreteIN(0 To 4, 0 To 4) As CheckBox

    ''' <summary>
    ''' Create Fault input
    ''' </summary>
    ''' <param name="par">Parant form</param>
    Public Sub New(ByVal par As frmPCUtility)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        myParant = par
    End Sub
    ''' <summary>
    ''' Load form
    ''' </summary>
    Private Sub frmFaultInput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Parameter_changed()
    End Sub
    ''' <summary>
    ''' Update display
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim i As Integer

        'Check if the parant form ask for update
        If changed Then
            changed = False
            'Remove all controls from display
            For i = 0 To 4
                ' Drops stale references so entries beyond a smaller new count no longer point at
                ' removed boxes; Parameter_changed then clears the group boxes themselves.
                For k = 0 To 31
                    If FaultIN(i, k) Is Nothing Then
                    Else
                        FaultIN(i, k) = Nothing
                    End If
                Next
                For k = 0 To 4
                    If DiscreteIN(i, k) Is Nothing Then
                    Else
                        DiscreteIN(i, k) = Nothing
                    End If
                Next
            Next
            'Add back controls
            Parameter_changed()
        End If

        'Update value
        For i = 0 To myParant.ConFigDevice.DeviceQty - 1
            If (i < 4) Then
                For k = 0 To myParant.ConFigDevice.FaultQty_1to4 - 1
                    FaultIN(i, k).Checked = myParant.FaultInput_g(i, k)
                Next
            Else
                For k = 0 To myParant.ConFigDevice.FaultQty_5 - 1
                    FaultIN(i, k).Checked = myParant.FaultInput_g(i, k)
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' Make one named check box per configured fault and discrete input of each device
    ''' </summary>
    Private Sub Parameter_changed()
        Dim grpFault() As GroupBox = {grpDevice1Fault, grpDevice2Fault, grpDevice3Fault, grpDevice4Fault, grpDevice5Fault}
        Dim grpDiscrete() As GroupBox = {grpDevice1Discrete, grpDevice2Discrete, grpDevice3Discrete, grpDevice4Discrete, grpDevice5Discrete}
        Dim i, k, qty As Integer
        Dim ck As CheckBox

        ' All five groups are emptied, even for devices beyond DeviceQty, so a smaller
        ' configuration leaves no old boxes behind.
        For i = 0 To 4
            grpFault(i).Controls.Clear()
            grpDiscrete(i).Controls.Clear()
        Next
        For i = 0 To myParant.ConFigDevice.DeviceQty - 1
            qty = IIf(i < 4, myParant.ConFigDevice.FaultQty_1to4, myParant.ConFigDevice.FaultQty_5)
            For k = 0 To qty - 1
                ck = New CheckBox
                ' The property name is built from the index; for example, i=0 and k=2 read
                ' "Fault1Name3_1to4".
                ck.Text = CallByName(myParant.ConFigDevice, "Fault1Name" & (k + 1) & IIf(i < 4, "_1to4", "_5"), CallType.Get)
                ' Packs device and input into one number: device index 1 with input 4 gives 104.
                ' This assumes fewer than 100 inputs per device.
                ck.Tag = i * 100 + k
                ' Eight boxes per column: k=10 lands in column 1 (x=150) and row 2 (y=68).
                ck.SetBounds(10 + (k \ 8) * 140, 18 + (k Mod 8) * 25, 135, 22)
                AddHandler ck.CheckedChanged, AddressOf Fault_CheckedChanged
                grpFault(i).Controls.Add(ck)
                FaultIN(i, k) = ck
            Next
            qty = IIf(i < 4, myParant.ConFigDevice.DinQty_1to4, myParant.ConFigDevice.DinQty_5)
            For k = 0 To qty - 1
                ck = New CheckBox
                ck.Text = CallByName(myParant.ConFigDevice, "Din" & (k + 1) & "Name" & IIf(i < 4, "_1to4", "_5"), CallType.Get)
                ck.Tag = i * 100 + k
                ' Discrete inputs sit in a single row, 140 pixels apart.
                ck.SetBounds(10 + k * 140, 20, 135, 22)
                AddHandler ck.CheckedChanged, AddressOf Din_CheckedChanged
                grpDiscrete(i).Controls.Add(ck)
                DiscreteIN(i, k) = ck
            Next
        Next
    End Sub
    ''' <summary>
    ''' Check box fault in change
    ''' </summary>
    Private Sub Fault_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ck As CheckBox
        Dim devfault As Integer
        ck = DirectCast(sender, CheckBox)
        devfault = CInt(ck.Tag)
        ' Decodes the tag, so 104 sets FaultInput_g(1, 4).
        myParant.FaultInput_g(devfault \ 100, devfault Mod 100) = ck.Checked

    End Sub
    ''' <summary>
    ''' Check box discrete input function
    ''' </summary>
    Private Sub Din_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ck As CheckBox
        Dim devDiscrete As Integer
        ck = DirectCast(sender, CheckBox)
        devDiscrete = CInt(ck.Tag)
        myParant.DigitalInput_g(devDiscrete \ 100, devDiscrete Mod 100) = ck.Checked
    End Sub
End Class
