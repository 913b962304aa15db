' Validates the start and end addresses typed into the per-segment text boxes of a device settings
' form. Each box has its own Validating handler, which passes the box, a start-or-end flag and a
' segment number from 1 to 10 to a shared verifier for its register table. The coil, read and
' write verifiers check the text format and reject a zero offset for segment 1's start. Otherwise
' they store the parsed value in a class-level array before comparing it with the neighbouring
' bound, so each later check compares against whatever was last entered. A failed check shows a
' message box, selects and refocuses the box and paints it yellow, and a passing check restores
' the window colour. After an accepted end address, the read and write handlers call
' Verify_txtWatchdogAddr_5 when the watchdog options point at that table.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Text.RegularExpressions
Imports Microsoft.VisualBasic.ApplicationServices

Imports PC_Utility.PublicClass
Imports PC_Utility.Stage_Main
Imports System.Xml.XPath
Partial Public Class diaDeviceSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Last-entered segment bounds for the coil, read and write tables, indexed by segment number
    ''' (the verifiers here use indexes 1 to 10). They start at 0 and change only when a box is
    ''' validated, so a neighbour that was never validated compares as 0.
    ''' </summary>
    Private SegCoilAddrStart_1to4(10),
            SegCoilAddrEnd_1to4(10),
            SegReadAddrStart_5(10),
            SegReadAddrEnd_5(10),
            SegWriteAddrStart_5(10),
            SegWriteAddrEnd_5(10) As Integer

#Region "Analog Output"

#Region "Analog Output Fix"

    ''' <summary>
    ''' Each discrete handler passes its box, True for a start field or False for an end field, and
    ''' its segment number to Verify_DiscreteAddress_1to4. The handler ignores the result and does
    ''' not set e.Cancel.
    ''' </summary>
    Private Sub txtDiscreteStart3_1to4_Validating(sender As Object, e As CancelEventArgs) Handles txtDiscreteStart3_1to4.Validating
        Verify_DiscreteAddress_1to4(sender, True, 3)
    End Sub

    Private Sub txtDiscreteEnd3_1to4_Validating(sender As Object, e As CancelEventArgs) Handles txtDiscreteEnd3_1to4.Validating
        Verify_DiscreteAddress_1to4(sender, False, 3)
    End Sub

    Private Sub txtDiscreteStart4_1to4_Validating(sender As Object, e As CancelEventArgs) Handles txtDiscreteStart4_1to4.Validating
        Verify_DiscreteAddress_1to4(sender, True, 4)
    End Sub

    Private Sub txtDiscreteEnd4_1to4_Validating(sender As Object, e As CancelEventArgs) Handles txtDiscreteEnd4_1to4.Validating
        Verify_DiscreteAddress_1to4(sender, False, 4)
    End Sub

    Private Sub txtDiscreteStart5_1to4_Validating(sender As Object, e As CancelEventArgs) Handles txtDiscreteStart5_1to4.Validating
        Verify_DiscreteAddress_1to4(sender, True, 5)
    End Sub

    Private Sub txtDiscreteEnd5_1to4_Validating(sender As Object, e As CancelEventArgs) Handles txtDiscreteEnd5_1to4.Validating
        Verify_DiscreteAddress_1to4(sender, False, 5)
    End Sub

    Private Sub txtDiscreteStart6_1to4_Validating(sender As Object, e As CancelEventArgs) Handles txtDiscreteStart6_1to4.Validating
        Verify_DiscreteAddress_1to4(sender, True, 6)
    End Sub

    Private Sub txtDiscreteEnd6_1to4_Validating(sender As Object, e As CancelEventArgs) Handles txtDiscreteEnd6_1to4.Validating
        Verify_DiscreteAddress_1to4(sender, False, 6)
    End Sub

    Private Sub txtDiscreteStart7_1to4_Validating(sender As Object, e As CancelEventArgs) Handles txtDiscreteStart7_1to4.Validating
        Verify_DiscreteAddress_1to4(sender, True, 7)
    End Sub

    Private Sub txtDiscreteEnd7_1to4_Validating(sender As Object, e As CancelEventArgs) Handles txtDiscreteEnd7_1to4.Validating
        Verify_DiscreteAddress_1to4(sender, False, 7)
    End Sub

    Private Sub txtDiscreteStart8_1to4_Validating(sender As Object, e As CancelEventArgs) Handles txtDiscreteStart8_1to4.Validating
        Verify_DiscreteAddress_1to4(sender, True, 8)
    End Sub

    Private Sub txtDiscreteEnd8_1to4_Validating(sender As Object, e As CancelEventArgs) Handles txtDiscreteEnd8_1to4.Validating
        Verify_DiscreteAddress_1to4(sender, False, 8)
    End Sub

    Private Sub txtDiscreteStart9_1to4_Validating(sender As Object, e As CancelEventArgs) Handles txtDiscreteStart9_1to4.Validating
        Verify_DiscreteAddress_1to4(sender, True, 9)
    End Sub

    Private Sub txtDiscreteEnd9_1to4_Validating(sender As Object, e As CancelEventArgs) Handles txtDiscreteEnd9_1to4.Validating
        Verify_DiscreteAddress_1to4(sender, False, 9)
    End Sub

    Private Sub txtDiscreteStart10_1to4_Validating(sender As Object, e As CancelEventArgs) Handles txtDiscreteStart10_1to4.Validating
        Verify_DiscreteAddress_1to4(sender, True, 10)
    End Sub

    Private Sub txtDiscreteEnd10_1to4_Validating(sender As Object, e As CancelEventArgs) Handles txtDiscreteEnd10_1to4.Validating
        Verify_DiscreteAddress_1to4(sender, False, 10)
    End Sub

    ''' <summary>
    ''' Returns True when the box holds an acceptable coil address for the given segment and side.
    ''' When the value gets past the format checks, the method records it in SegCoilAddrStart_1to4
    ''' or SegCoilAddrEnd_1to4 so later segments can be checked against it.
    ''' </summary>
    Private Function Verify_CoilAddress_1to4(ByVal sender As Object, ByVal IsStartAddr As Boolean, ByVal SegmentNo As Integer) As Boolean
        ' Allows any number of leading zeros and then one to five digits. Empty text, spaces,
        ' signs and six significant digits all fail, so CInt below only ever sees plain digits.
        Dim regex As New Regex("^[0]*\d{1,5}$")
        Dim txtTarget = DirectCast(sender, TextBox)
        If regex.IsMatch(txtTarget.Text) = False Then
            MsgBox("Please use 1 to 65535 as address", MsgBoxStyle.OkOnly, "Segment Start/End address")
            txtTarget.SelectAll()
            txtTarget.Focus()
            txtTarget.BackColor = Color.Yellow
            Return False
        End If
        ' The pattern still lets 65536 to 99999 through, so this numeric test catches them:
        ' "070000" parses to 70000 and is rejected, while "065535" is accepted.
        If CInt(txtTarget.Text) > 65535 Then
            MsgBox("Please use 1 to 65535 as address", MsgBoxStyle.OkOnly, "Segment Start/End address")
            txtTarget.SelectAll()
            txtTarget.Focus()
            txtTarget.BackColor = Color.Yellow
            Return False
        End If
        ' Only segment 1's start takes this branch. It has no predecessor to compare with, so the
        ' only extra rule is a nonzero value.
        If SegmentNo <= 1 AndAlso IsStartAddr Then
            ' Leading zeros do not matter here: "000" parses to 0 and is rejected, and "0005" is
            ' stored as 5 in index 1.
            If CInt(Trim(txtTarget.Text)) = 0 Then
                MsgBox("Modbus first address cannot be 0, please change this start address", MsgBoxStyle.OkOnly, "Segment Start/End address")
                txtTarget.SelectAll()
                txtTarget.Focus()
                txtTarget.BackColor = Color.Yellow
                Return False
            Else
                SegCoilAddrStart_1to4(1) = CInt(txtTarget.Text)
                txtTarget.BackColor = SystemColors.Window
                Return True
            End If
        Else
            If IsStartAddr Then
                ' The value is stored before the comparison, so a rejected start still replaces
                ' the array entry, and the end check for this segment then compares against the
                ' rejected value.
                SegCoilAddrStart_1to4(SegmentNo) = CInt(txtTarget.Text)
                ' Segments must rise without touching. If segment 1's end was stored as 100, a
                ' segment 2 start of 100 is rejected and 101 is accepted. If the previous end was
                ' never validated, its entry is still 0, so any start passes.
                If SegCoilAddrStart_1to4(SegmentNo) <= SegCoilAddrEnd_1to4(SegmentNo - 1) Then
                    MsgBox("Modbus Segmens are overlapped, please change this start address and make sure it is greater than previous line end address", MsgBoxStyle.OkOnly, "Segment Start/End address")
                    txtTarget.SelectAll()
                    txtTarget.Focus()
                    txtTarget.BackColor = Color.Yellow
                    Return False
                Else
                    txtTarget.BackColor = SystemColors.Window
                    Return True
                End If
            Else
                SegCoilAddrEnd_1to4(SegmentNo) = CInt(txtTarget.Text)
                ' End may equal start, which gives a one-address segment: with start 200, an end
                ' of 200 passes and 199 fails. Only this segment's start is consulted, and the
                ' next segment's start is not checked again from here.
                If SegCoilAddrEnd_1to4(SegmentNo) < SegCoilAddrStart_1to4(SegmentNo) Then
                    MsgBox("Modbus Segmens end address cannot be less than start address, please change this end address", MsgBoxStyle.OkOnly, "Segment Start/End address")
                    txtTarget.SelectAll()
                    txtTarget.Focus()
                    txtTarget.BackColor = Color.Yellow
                    Return False
                Else
                    txtTarget.BackColor = SystemColors.Window
                    Return True
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' The coil handlers cover segments 1 to 10. The result is discarded, and the verifier itself
    ''' refocuses and colours the box on failure.
    ''' </summary>
    Private Sub txtCoilStart1_1to4_Validating(sender As Object, e As CancelEventArgs) Handles txtCoilStart1_1to4.Validating
        Verify_CoilAddress_1to4(sender, True, 1)
    End Sub

    Private Sub txtCoilEnd1_1to4_Validating(sender As Object, e As CancelEventArgs) Handles txtCoilEnd1_1to4.Validating
        Verify_CoilAddress_1to4(sender, False, 1)
    End Sub

    Private Sub txtCoilStart2_1to4_Validating(sender As Object, e As CancelEventArgs) Handles txtCoilStart2_1to4.Validating
        Verify_CoilAddress_1to4(sender, True, 2)
    End Sub

    Private Sub txtCoilEnd2_1to4_Validating(sender As Object, e As CancelEventArgs) Handles txtCoilEnd2_1to4.Validating
        Verify_CoilAddress_1to4(sender, False, 2)
    End Sub

    Private Sub txtCoilStart3_1to4_Validating(sender As Object, e As CancelEventArgs) Handles txtCoilStart3_1to4.Validating
        Verify_CoilAddress_1to4(sender, True, 3)
    End Sub

    Private Sub txtCoilEnd3_1to4_Validating(sender As Object, e As CancelEventArgs) Handles txtCoilEnd3_1to4.Validating
        Verify_CoilAddress_1to4(sender, False, 3)
    End Sub

    Private Sub txtCoilStart4_1to4_Validating(sender As Object, e As CancelEventArgs) Handles txtCoilStart4_1to4.Validating
        Verify_CoilAddress_1to4(sender, True, 4)
    End Sub

    Private Sub txtCoilEnd4_1to4_Validating(sender As Object, e As CancelEventArgs) Handles txtCoilEnd4_1to4.Validating
        Verify_CoilAddress_1to4(sender, False, 4)
    End Sub

    Private Sub txtCoilStart5_1to4_Validating(sender As Object, e As CancelEventArgs) Handles txtCoilStart5_1to4.Validating
        Verify_CoilAddress_1to4(sender, True, 5)
    End Sub

    Private Sub txtCoilEnd5_1to4_Validating(sender As Object, e As CancelEventArgs) Handles txtCoilEnd5_1to4.Validating
        Verify_CoilAddress_1to4(sender, False, 5)
    End Sub

    Private Sub txtCoilStart6_1to4_Validating(sender As Object, e As CancelEventArgs) Handles txtCoilStart6_1to4.Validating
        Verify_CoilAddress_1to4(sender, True, 6)
    End Sub

    Private Sub txtCoilEnd6_1to4_Validating(sender As Object, e As CancelEventArgs) Handles txtCoilEnd6_1to4.Validating
        Verify_CoilAddress_1to4(sender, False, 6)
    End Sub

    Private Sub txtCoilStart7_1to4_Validating(sender As Object, e As CancelEventArgs) Handles txtCoilStart7_1to4.Validating
        Verify_CoilAddress_1to4(sender, True, 7)
    End Sub

    Private Sub txtCoilEnd7_1to4_Validating(sender As Object, e As CancelEventArgs) Handles txtCoilEnd7_1to4.Validating
        Verify_CoilAddress_1to4(sender, False, 7)
    End Sub

    Private Sub txtCoilStart8_1to4_Validating(sender As Object, e As CancelEventArgs) Handles txtCoilStart8_1to4.Validating
        Verify_CoilAddress_1to4(sender, True, 8)
    End Sub

    Private Sub txtCoilEnd8_1to4_Validating(sender As Object, e As CancelEventArgs) Handles txtCoilEnd8_1to4.Validating
        Verify_CoilAddress_1to4(sender, False, 8)
    End Sub

    Private Sub txtCoilStart9_1to4_Validating(sender As Object, e As CancelEventArgs) Handles txtCoilStart9_1to4.Validating
        Verify_CoilAddress_1to4(sender, True, 9)
    End Sub

    Private Sub txtCoilEnd9_1to4_Validating(sender As Object, e As CancelEventArgs) Handles txtCoilEnd9_1to4.Validating
        Verify_CoilAddress_1to4(sender, False, 9)
    End Sub

    Private Sub txtCoilStart10_1to4_Validating(sender As Object, e As CancelEventArgs) Handles txtCoilStart10_1to4.Validating
        Verify_CoilAddress_1to4(sender, True, 10)
    End Sub

    Private Sub txtCoilEnd10_1to4_Validating(sender As Object, e As CancelEventArgs) Handles txtCoilEnd10_1to4.Validating
        Verify_CoilAddress_1to4(sender, False, 10)
    End Sub

#End Region

#End Region

#Region "Analog Input"

#Region "Analog Input Address"

    ''' <summary>
    ''' Checks one read-table segment bound in the same way as the coil verifier, but the text must
    ''' carry a leading register-type digit chosen by chkUseHoldingReplaceInput_5. The stored
    ''' numbers keep that digit.
    ''' </summary>
    Private Function Verify_ReadAddress_5(ByVal sender As Object, ByVal IsStartAddr As Boolean, ByVal SegmentNo As Integer) As Boolean
        Dim regex As Regex
        ' The holding checkbox swaps the accepted leading digit from 3 to 4. Values already stored
        ' in SegReadAddrStart_5 and SegReadAddrEnd_5 keep the digit they were entered with.
        If chkUseHoldingReplaceInput_5.Checked Then
            ' One type digit followed by four or five digits, so 40001 and 400001 pass while 4001
            ' and 4000001 fail.
            regex = New Regex("^[4]{1}\d{4,5}$")
        Else
            regex = New Regex("^[3]{1}\d{4,5}$")
        End If
        Dim txtTarget = DirectCast(sender, TextBox)
        If regex.IsMatch(txtTarget.Text) = False Then
            ' The message names the prefix that the current checkbox state requires, so it matches
            ' the pattern that just failed.
            If chkUseHoldingReplaceInput_5.Checked Then
                MsgBox("Please use 4xxxx or 4xxxxx as address", MsgBoxStyle.OkOnly, "Segment Start/End address")
            Else
                MsgBox("Please use 3xxxx or 3xxxxx as address", MsgBoxStyle.OkOnly, "Segment Start/End address")
            End If
            txtTarget.SelectAll()
            txtTarget.Focus()
            txtTarget.BackColor = Color.Yellow
            Return False
        End If
        If SegmentNo <= 1 AndAlso IsStartAddr Then
            ' Substring(1) drops the type digit so that only the offset is tested: 30000 and
            ' 300000 give 0 and are rejected, while 30001 gives 1 and passes. The pattern
            ' guarantees at least five characters here.
            If CInt(Trim(txtTarget.Text).Substring(1)) = 0 Then
                If chkUseHoldingReplaceInput_5.Checked Then
                    MsgBox("Modbus first address cannot be 40000 or 400000, please change this start address", MsgBoxStyle.OkOnly, "Segment Start/End address")
                Else
                    MsgBox("Modbus first address cannot be 30000 or 300000, please change this start address", MsgBoxStyle.OkOnly, "Segment Start/End address")
                End If
                txtTarget.SelectAll()
                txtTarget.Focus()
                txtTarget.BackColor = Color.Yellow
                Return False
            Else
                ' The full number is stored, for example 30001 rather than 1, and every later
                ' comparison in this table uses that full value.
                SegReadAddrStart_5(1) = CInt(txtTarget.Text)
                txtTarget.BackColor = SystemColors.Window
                Return True
            End If
        Else
            If IsStartAddr Then
                ' Stored before comparing, as in the coil verifier. Because the whole number is
                ' compared, any six-digit entry ranks above every five-digit one: a previous end
                ' of 39999 followed by a start of 300001 passes the overlap test.
                SegReadAddrStart_5(SegmentNo) = CInt(txtTarget.Text)
                If SegReadAddrStart_5(SegmentNo) <= SegReadAddrEnd_5(SegmentNo - 1) Then
                    MsgBox("Modbus Segmens are overlapped, please change this start address and make sure it is greater than previous line end address", MsgBoxStyle.OkOnly, "Segment Start/End address")
                    txtTarget.SelectAll()
                    txtTarget.Focus()
                    txtTarget.BackColor = Color.Yellow
                    Return False
                Else
                    txtTarget.BackColor = SystemColors.Window
                    Return True
                End If
            Else
                SegReadAddrEnd_5(SegmentNo) = CInt(txtTarget.Text)
                ' Same start-to-end rule as for coils: with start 30010, end 30010 passes and end
                ' 30009 fails.
                If SegReadAddrEnd_5(SegmentNo) < SegReadAddrStart_5(SegmentNo) Then
                    MsgBox("Modbus Segmens end address cannot be less than start address, please change this end address", MsgBoxStyle.OkOnly, "Segment Start/End address")
                    txtTarget.SelectAll()
                    txtTarget.Focus()
                    txtTarget.BackColor = Color.Yellow
                    Return False
                Else
                    txtTarget.BackColor = SystemColors.Window
                    Return True
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' AndAlso evaluates Verify_ReadAddress_5 first on every validation, so the start value is
    ''' recorded and the box recoloured whatever the watchdog settings are. A start field does not
    ''' lead to a call to Verify_txtWatchdogAddr_5.
    ''' </summary>
    Private Sub txtInputStart1_5_Validating(sender As Object, e As CancelEventArgs) Handles txtInputStart1_5.Validating
        If Verify_ReadAddress_5(sender, True, 1) AndAlso chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked = False _
            AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
        End If
    End Sub

    ''' <summary>
    ''' When the end address passes, the watchdog is enabled, it is set to the input table (the
    ''' write-register box is cleared) and its address is not blank after trimming, the watchdog
    ''' field is checked again through Verify_txtWatchdogAddr_5.
    ''' </summary>
    Private Sub txtInputEnd1_5_Validating(sender As Object, e As CancelEventArgs) Handles txtInputEnd1_5.Validating
        If Verify_ReadAddress_5(sender, False, 1) AndAlso chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked = False _
            AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
            Verify_txtWatchdogAddr_5()
        End If
    End Sub

    ''' <summary>
    ''' Segment 2's start is compared with the end last stored for segment 1.
    ''' </summary>
    Private Sub txtInputStart2_5_Validating(sender As Object, e As CancelEventArgs) Handles txtInputStart2_5.Validating
        If Verify_ReadAddress_5(sender, True, 2) AndAlso chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked = False _
            AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
        End If
    End Sub

    ''' <summary>
    ''' Same watchdog condition as segment 1's end. Any accepted change to an input segment end
    ''' checks the watchdog field again.
    ''' </summary>
    Private Sub txtInputEnd2_5_Validating(sender As Object, e As CancelEventArgs) Handles txtInputEnd2_5.Validating
        If Verify_ReadAddress_5(sender, False, 2) AndAlso chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked = False _
           AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
            Verify_txtWatchdogAddr_5()
        End If
    End Sub

    Private Sub txtInputStart3_5_Validating(sender As Object, e As CancelEventArgs) Handles txtInputStart3_5.Validating
        If Verify_ReadAddress_5(sender, True, 3) AndAlso chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked = False _
           AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
        End If
    End Sub

    Private Sub txtInputEnd3_5_Validating(sender As Object, e As CancelEventArgs) Handles txtInputEnd3_5.Validating
        If Verify_ReadAddress_5(sender, False, 3) AndAlso chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked = False _
           AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
            Verify_txtWatchdogAddr_5()
        End If
    End Sub

    Private Sub txtInputStart4_5_Validating(sender As Object, e As CancelEventArgs) Handles txtInputStart4_5.Validating
        If Verify_ReadAddress_5(sender, True, 4) AndAlso chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked = False _
          AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
        End If
    End Sub

    Private Sub txtInputEnd4_5_Validating(sender As Object, e As CancelEventArgs) Handles txtInputEnd4_5.Validating
        If Verify_ReadAddress_5(sender, False, 4) AndAlso chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked = False _
         AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
            Verify_txtWatchdogAddr_5()
        End If
    End Sub

    ''' <summary>
    ''' The start handlers for segments 5 to 10 follow the same pattern, each comparing with the
    ''' previous segment's stored end.
    ''' </summary>
    Private Sub txtInputStart5_5_Validating(sender As Object, e As CancelEventArgs) Handles txtInputStart5_5.Validating
        If Verify_ReadAddress_5(sender, True, 5) AndAlso chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked = False _
        AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
        End If
    End Sub

    Private Sub txtInputEnd5_5_Validating(sender As Object, e As CancelEventArgs) Handles txtInputEnd5_5.Validating
        If Verify_ReadAddress_5(sender, False, 5) AndAlso chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked = False _
         AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
            Verify_txtWatchdogAddr_5()
        End If
    End Sub

    Private Sub txtInputStart6_5_Validating(sender As Object, e As CancelEventArgs) Handles txtInputStart6_5.Validating
        If Verify_ReadAddress_5(sender, True, 6) AndAlso chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked = False _
       AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
        End If
    End Sub

    Private Sub txtInputEnd6_5_Validating(sender As Object, e As CancelEventArgs) Handles txtInputEnd6_5.Validating
        If Verify_ReadAddress_5(sender, False, 6) AndAlso chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked = False _
        AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
            Verify_txtWatchdogAddr_5()
        End If
    End Sub

    Private Sub txtInputStart7_5_Validating(sender As Object, e As CancelEventArgs) Handles txtInputStart7_5.Validating
        If Verify_ReadAddress_5(sender, True, 7) AndAlso chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked = False _
          AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
        End If
    End Sub

    Private Sub txtInputEnd7_5_Validating(sender As Object, e As CancelEventArgs) Handles txtInputEnd7_5.Validating
        If Verify_ReadAddress_5(sender, False, 7) AndAlso chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked = False _
       AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
            Verify_txtWatchdogAddr_5()
        End If
    End Sub

    Private Sub txtInputStart8_5_Validating(sender As Object, e As CancelEventArgs) Handles txtInputStart8_5.Validating
        If Verify_ReadAddress_5(sender, True, 8) AndAlso chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked = False _
        AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
        End If
    End Sub

    Private Sub txtInputEnd8_5_Validating(sender As Object, e As CancelEventArgs) Handles txtInputEnd8_5.Validating
        If Verify_ReadAddress_5(sender, False, 8) AndAlso chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked = False _
        AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
            Verify_txtWatchdogAddr_5()
        End If
    End Sub

    Private Sub txtInputStart9_5_Validating(sender As Object, e As CancelEventArgs) Handles txtInputStart9_5.Validating
        If Verify_ReadAddress_5(sender, True, 9) AndAlso chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked = False _
           AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
        End If
    End Sub

    Private Sub txtInputEnd9_5_Validating(sender As Object, e As CancelEventArgs) Handles txtInputEnd9_5.Validating
        If Verify_ReadAddress_5(sender, False, 9) AndAlso chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked = False _
            AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
            Verify_txtWatchdogAddr_5()
        End If
    End Sub

    Private Sub txtInputStart10_5_Validating(sender As Object, e As CancelEventArgs) Handles txtInputStart10_5.Validating
        If Verify_ReadAddress_5(sender, True, 10) AndAlso chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked = False _
           AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
        End If
    End Sub

    ''' <summary>
    ''' Last input segment. A start is compared with its predecessor only, so nothing checks an end
    ''' against a following segment.
    ''' </summary>
    Private Sub txtInputEnd10_5_Validating(sender As Object, e As CancelEventArgs) Handles txtInputEnd10_5.Validating
        If Verify_ReadAddress_5(sender, False, 10) AndAlso chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked = False _
           AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
            Verify_txtWatchdogAddr_5()
        End If
    End Sub

#End Region

#End Region

#Region "Holding Resister"

#Region "Holding Resister Address"

    ''' <summary>
    ''' Checks one write-table segment bound. The rules are those of Verify_ReadAddress_5, but the
    ''' leading digit is always 4 regardless of chkUseHoldingReplaceInput_5, and values go to
    ''' SegWriteAddrStart_5 and SegWriteAddrEnd_5.
    ''' </summary>
    Private Function Verify_WriteAddress_5(ByVal sender As Object, ByVal IsStartAddr As Boolean, ByVal SegmentNo As Integer) As Boolean
        ' A fixed type digit 4 followed by four or five digits, so 40001 and 400001 pass and 30001
        ' fails.
        Dim regex As New Regex("^[4]{1}\d{4,5}$")
        Dim txtTarget = DirectCast(sender, TextBox)
        If regex.IsMatch(txtTarget.Text) = False Then
            MsgBox("Please use 4xxxx or 4xxxxx as address", MsgBoxStyle.OkOnly, "Segment Start/End address")
            txtTarget.SelectAll()
            txtTarget.Focus()
            txtTarget.BackColor = Color.Yellow
            Return False
        End If
        If SegmentNo <= 1 AndAlso IsStartAddr Then
            ' Offset zero for segment 1's start is rejected: 40000 and 400000 both reduce to 0,
            ' while 40001 reduces to 1 and is stored as 40001.
            If CInt(Trim(txtTarget.Text).Substring(1)) = 0 Then
                MsgBox("Modbus first address cannot be 40000 or 400000, please change this start address", MsgBoxStyle.OkOnly, "Segment Start/End address")
                txtTarget.SelectAll()
                txtTarget.Focus()
                txtTarget.BackColor = Color.Yellow
                Return False
            Else
                SegWriteAddrStart_5(1) = CInt(txtTarget.Text)
                txtTarget.BackColor = SystemColors.Window
                Return True
            End If
        Else
            If IsStartAddr Then
                SegWriteAddrStart_5(SegmentNo) = CInt(txtTarget.Text)
                ' With a segment 1 end stored as 40100, a segment 2 start of 40100 is rejected and
                ' 40101 is accepted. The entry is written even when rejected.
                If SegWriteAddrStart_5(SegmentNo) <= SegWriteAddrEnd_5(SegmentNo - 1) Then
                    MsgBox("Modbus Segmens are overlapped, please change this start address and make sure it is greater than previous line end address", MsgBoxStyle.OkOnly, "Segment Start/End address")
                    txtTarget.SelectAll()
                    txtTarget.Focus()
                    txtTarget.BackColor = Color.Yellow
                    Return False
                Else
                    txtTarget.BackColor = SystemColors.Window
                    Return True
                End If
            Else
                SegWriteAddrEnd_5(SegmentNo) = CInt(txtTarget.Text)
                ' With a stored start of 40101, an end of 40101 passes and 40100 fails.
                If SegWriteAddrEnd_5(SegmentNo) < SegWriteAddrStart_5(SegmentNo) Then
                    MsgBox("Modbus Segmens end address cannot be less than start address, please change this end address", MsgBoxStyle.OkOnly, "Segment Start/End address")
                    txtTarget.SelectAll()
                    txtTarget.Focus()
                    txtTarget.BackColor = Color.Yellow
                    Return False
                Else
                    txtTarget.BackColor = SystemColors.Window
                    Return True
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Mirrors the input handlers but requires chkWatchdogInWriteReg_5 to be checked. A start field
    ''' only records and colours its value.
    ''' </summary>
    Private Sub txtHoldingStart1_5_Validating(sender As Object, e As CancelEventArgs) Handles txtHoldingStart1_5.Validating
        If Verify_WriteAddress_5(sender, True, 1) AndAlso chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked _
           AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
        End If
    End Sub

    ''' <summary>
    ''' After an accepted holding end, with the watchdog enabled, placed in the write table and
    ''' given a non-blank address, the watchdog field is checked again through
    ''' Verify_txtWatchdogAddr_5.
    ''' </summary>
    Private Sub txtHoldingEnd1_5_Validating(sender As Object, e As CancelEventArgs) Handles txtHoldingEnd1_5.Validating
        If Verify_WriteAddress_5(sender, False, 1) AndAlso chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked _
           AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
            Verify_txtWatchdogAddr_5()
        End If
    End Sub

    Private Sub txtHoldingStart2_5_Validating(sender As Object, e As CancelEventArgs) Handles txtHoldingStart2_5.Validating
        If Verify_WriteAddress_5(sender, True, 2) AndAlso chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked _
           AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
        End If
    End Sub

    ''' <summary>
    ''' Segment 2's end is compared with segment 2's stored start, then triggers the same watchdog
    ''' re-check as segment 1's end.
    ''' </summary>
    Private Sub txtHoldingEnd2_5_Validating(sender As Object, e As CancelEventArgs) Handles txtHoldingEnd2_5.Validating
        If Verify_WriteAddress_5(sender, False, 2) AndAlso chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked _
           AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
            Verify_txtWatchdogAddr_5()
        End If
    End Sub

    ''' <summary>
    ''' Segment 3's start is compared with the end last stored for segment 2 in SegWriteAddrEnd_5.
    ''' </summary>
    Private Sub txtHoldingStart3_5_Validating(sender As Object, e As CancelEventArgs) Handles txtHoldingStart3_5.Validating
        If Verify_WriteAddress_5(sender, True, 3) AndAlso chkWatchdogEnable_5.Checked AndAlso chkWatchdogInWriteReg_5.Checked _
           AndAlso Trim(txtWatchdogAddr_5.Text).Length > 0 Then
        End If
    End Sub

#End Region

#End Region

End Class
