Imports System.Text.RegularExpressions
Partial Public Class diaDeviceSetting
    Inherits System.Windows.Forms.Form

    Private d As String
	
	Private Sub cmbDigitalInputQty_1to4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDigitalInputQty_1to4.SelectedIndexChanged
		' SelectedIndex is the number of inputs to enable, 0 to 4. With no selection (-1) no case
		' matches, and the fields stay as they were.
		Select Case Me.cmbDigitalInputQty_1to4.SelectedIndex
			Case 0 ' 0 digital input 
				Me.txtDInput1_1to4.Enabled = False
				Me.txtDInput2_1to4.Enabled = False
				Me.txtDInput3_1to4.Enabled = False
				Me.txtDInput4_1to4.Enabled = False
			Case 1 ' 1 digital input 
				Me.txtDInput1_1to4.Enabled = True
				Me.txtDInput2_1to4.Enabled = False
				Me.txtDInput3_1to4.Enabled = False
				Me.txtDInput4_1to4.Enabled = False
        ' Only blank names get a default, and text already typed is kept. Boxes that get disabled
        ' keep their text too.
        If Trim(Me.txtDInput1_1to4.Text) = "" Then
          Me.txtDInput1_1to4.Text = "DIN1"
        End If

      Case 2 ' 2 digital input 
				Me.txtDInput1_1to4.Enabled = True
				Me.txtDInput2_1to4.Enabled = True
				Me.txtDInput3_1to4.Enabled = False
				Me.txtDInput4_1to4.Enabled = False
        If Trim(Me.txtDInput1_1to4.Text) = "" Then
          Me.txtDInput1_1to4.Text = "DIN1"
        End If

        If Trim(Me.txtDInput2_1to4.Text) = "" Then
          Me.txtDInput2_1to4.Text = "DIN2"
        End If
      Case 3 ' 3 digital input 
				Me.txtDInput1_1to4.Enabled = True
				Me.txtDInput2_1to4.Enabled = True
				Me.txtDInput3_1to4.Enabled = True
				Me.txtDInput4_1to4.Enabled = False
        If Trim(Me.txtDInput1_1to4.Text) = "" Then
          Me.txtDInput1_1to4.Text = "DIN1"
        End If

        If Trim(Me.txtDInput2_1to4.Text) = "" Then
          Me.txtDInput2_1to4.Text = "DIN2"
        End If
        If Trim(Me.txtDInput3_1to4.Text) = "" Then
          Me.txtDInput3_1to4.Text = "DIN3"
        End If
      Case 4 ' 4 digital input 
				Me.txtDInput1_1to4.Enabled = True
				Me.txtDInput2_1to4.Enabled = True
				Me.txtDInput3_1to4.Enabled = True
				Me.txtDInput4_1to4.Enabled = True
        If Trim(Me.txtDInput1_1to4.Text) = "" Then
          Me.txtDInput1_1to4.Text = "DIN1"
        End If

        If Trim(Me.txtDInput2_1to4.Text) = "" Then
          Me.txtDInput2_1to4.Text = "DIN2"
        End If
        If Trim(Me.txtDInput3_1to4.Text) = "" Then
          Me.txtDInput3_1to4.Text = "DIN3"
        End If
        If Trim(Me.txtDInput4_1to4.Text) = "" Then
          Me.txtDInput4_1to4.Text = "DIN4"
        End If
    End Select
  End Sub

	''' <summary>
	''' A failed check shows a message, puts focus back in the box and turns it yellow. e.Cancel is
	''' left False, so the box is marked but focus can still move.
	''' </summary>
	Private Sub txtModbusID1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtModbusID1.Validating
		' The pattern only proves the text is optional leading zeros plus 1 to 3 digits. "0042"
		' passes and gives 42, but "999" and "000" pass too, so the numeric check below has to
		' reject them.
		Dim pattern As String = "^[0]*\d{1,3}$" ' from 1 to 255
		Dim r As Regex = New Regex(pattern)
    ' Do text validation
		If Not r.IsMatch(Trim(txtModbusID1.Text)) Then

			MsgBox("Please use 1 to 255 decimal number", MsgBoxStyle.OkOnly, "Mod bus ID")
			txtModbusID1.SelectAll()
			txtModbusID1.Focus()
			txtModbusID1.BackColor = System.Drawing.Color.Yellow ' make backgroung change to Yellow if input is error
		Else
			' This rejects what the pattern lets through, 256 to 999 and 0. It is reached only
			' when the pattern matched, so CInt sees only digit text here.
			If CInt(txtModbusID1.Text) > 255 OrElse CInt(txtModbusID1.Text) = 0 Then
				MsgBox("Please use 1 to 255 decimal number", MsgBoxStyle.OkOnly, "Mod bus ID")
				txtModbusID1.SelectAll()
				txtModbusID1.Focus()
				txtModbusID1.BackColor = System.Drawing.Color.Yellow ' make backgroung change to Yellow if input is error
			Else
				txtModbusID1.BackColor = System.Drawing.SystemColors.Window ' make backgroung change to original color
			End If
		End If

	End Sub

	''' <summary>
	''' Each ID is compared only with lower-numbered IDs, so a duplicate pair is reported from the
	''' higher box. Editing a lower ID later does not recheck the higher boxes.
	''' </summary>
	Private Sub txtModbusID2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtModbusID2.Validating
		Dim pattern As String = "^[0]*\d{1,3}$" ' from 1 to 255
		Dim r As Regex = New Regex(pattern)
    ' Do text validation
		If Not r.IsMatch(Trim(txtModbusID2.Text)) Then

			MsgBox("Please use 1 to 255 decimal number", MsgBoxStyle.OkOnly, "Mod bus ID")
			txtModbusID2.SelectAll()
			txtModbusID2.Focus()
			txtModbusID2.BackColor = System.Drawing.Color.Yellow ' make backgroung change to Yellow if input is error
		Else
			If CInt(txtModbusID2.Text) > 255 OrElse CInt(txtModbusID2.Text) = 0 Then
				MsgBox("Please use 1 to 255 decimal number", MsgBoxStyle.OkOnly, "Mod bus ID")
				txtModbusID2.SelectAll()
				txtModbusID2.Focus()
				txtModbusID2.BackColor = System.Drawing.Color.Yellow ' make backgroung change to Yellow if input is error
			Else ' Check modbus ID2
				' Make sure modbus ID2 is different from ID1
				If OtherModbusID(txtModbusID1.Text) = CInt(txtModbusID2.Text) Then
					MsgBox("Modbus ID2 is equal to Modbus ID1, Please use different number ", MsgBoxStyle.OkOnly, "Mod bus ID")
					txtModbusID2.SelectAll()
					txtModbusID2.Focus()
					txtModbusID2.BackColor = System.Drawing.Color.Yellow ' make backgroung change to Yellow if input is error
				Else
					txtModbusID2.BackColor = System.Drawing.SystemColors.Window ' make backgroung change to original color
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Duplicates are searched from the nearest lower ID downward. The first match found is the one
	''' named, and only one message appears per validation.
	''' </summary>
	Private Sub txtModbusID3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtModbusID3.Validating
		Dim pattern As String = "^[0]*\d{1,3}$" ' from 1 to 255
		Dim r As Regex = New Regex(pattern)
    ' Do text validation
		If Not r.IsMatch(Trim(txtModbusID3.Text)) Then

			MsgBox("Please use 1 to 255 decimal number", MsgBoxStyle.OkOnly, "Mod bus ID")
			txtModbusID3.SelectAll()
			txtModbusID3.Focus()
			txtModbusID3.BackColor = System.Drawing.Color.Yellow ' make backgroung change to Yellow if input is error
		Else
			If CInt(txtModbusID3.Text) > 255 OrElse CInt(txtModbusID3.Text) = 0 Then
				MsgBox("Please use 1 to 255 decimal number", MsgBoxStyle.OkOnly, "Mod bus ID")
				txtModbusID3.SelectAll()
				txtModbusID3.Focus()
				txtModbusID3.BackColor = System.Drawing.Color.Yellow ' make backgroung change to Yellow if input is error
			Else ' Check modbus ID3
				' Make sure modbus ID3 is different from ID2
				If OtherModbusID(txtModbusID2.Text) = CInt(txtModbusID3.Text) Then
					MsgBox("Modbus ID3 is equal to Modbus ID2, Please use different number ", MsgBoxStyle.OkOnly, "Mod bus ID")
					txtModbusID3.SelectAll()
					txtModbusID3.Focus()
					txtModbusID3.BackColor = System.Drawing.Color.Yellow ' make backgroung change to Yellow if input is error
				Else ' Check modbus ID3
					' Make sure modbus ID3 is different from ID1
					If OtherModbusID(txtModbusID1.Text) = CInt(txtModbusID3.Text) Then
						MsgBox("Modbus ID3 is equal to Modbus ID1, Please use different number ", MsgBoxStyle.OkOnly, "Mod bus ID")
						txtModbusID3.SelectAll()
						txtModbusID3.Focus()
						txtModbusID3.BackColor = System.Drawing.Color.Yellow ' make backgroung change to Yellow if input is error
					Else
						txtModbusID3.BackColor = System.Drawing.SystemColors.Window ' make backgroung change to original color
					End If
				End If
			End If
		End If
	End Sub

	Private Sub txtModbusID4_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtModbusID4.Validating
		Dim pattern As String = "^[0]*\d{1,3}$" ' from 1 to 255
		Dim r As Regex = New Regex(pattern)
    ' Do text validation
		If Not r.IsMatch(Trim(txtModbusID4.Text)) Then

			MsgBox("Please use 1 to 255 decimal number", MsgBoxStyle.OkOnly, "Mod bus ID")
			txtModbusID4.SelectAll()
			txtModbusID4.Focus()
			txtModbusID4.BackColor = System.Drawing.Color.Yellow ' make backgroung change to Yellow if input is error
		Else
			If CInt(txtModbusID4.Text) > 255 OrElse CInt(txtModbusID4.Text) = 0 Then
				MsgBox("Please use 1 to 255 decimal number", MsgBoxStyle.OkOnly, "Mod bus ID")
				txtModbusID4.SelectAll()
				txtModbusID4.Focus()
				txtModbusID4.BackColor = System.Drawing.Color.Yellow ' make backgroung change to Yellow if input is error
			Else ' Check modbus ID4
				' Make sure modbus ID4 is different from ID3
				If OtherModbusID(txtModbusID3.Text) = CInt(txtModbusID4.Text) Then
					MsgBox("Modbus ID4 is equal to Modbus ID3, Please use different number ", MsgBoxStyle.OkOnly, "Mod bus ID")
					txtModbusID4.SelectAll()
					txtModbusID4.Focus()
					txtModbusID4.BackColor = System.Drawing.Color.Yellow ' make backgroung change to Yellow if input is error
				Else ' Check modbus ID4
					' Make sure modbus ID4 is different from ID2
					If OtherModbusID(txtModbusID2.Text) = CInt(txtModbusID4.Text) Then
						MsgBox("Modbus ID4 is equal to Modbus ID2, Please use different number ", MsgBoxStyle.OkOnly, "Mod bus ID")
						txtModbusID4.SelectAll()
						txtModbusID4.Focus()
						txtModbusID4.BackColor = System.Drawing.Color.Yellow ' make backgroung change to Yellow if input is error
					Else ' Check modbus ID4
						' Make sure modbus ID4 is different from ID1
						If OtherModbusID(txtModbusID1.Text) = CInt(txtModbusID4.Text) Then
							MsgBox("Modbus ID4 is equal to Modbus ID1, Please use different number ", MsgBoxStyle.OkOnly, "Mod bus ID")
							txtModbusID4.SelectAll()
							txtModbusID4.Focus()
							txtModbusID4.BackColor = System.Drawing.Color.Yellow ' make backgroung change to Yellow if input is error
						Else
							txtModbusID4.BackColor = System.Drawing.SystemColors.Window ' make backgroung change to original color
						End If
					End If
				End If
			End If
		End If
	End Sub

  ''' <summary>
  ''' This uses the same range and lower-ID rules as ID4, extended to all four earlier boxes.
  ''' </summary>
  Private Sub txtModbusID5_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtModbusID5.Validating
    Dim pattern As String = "^[0]*\d{1,3}$" ' from 1 to 255
    Dim r As Regex = New Regex(pattern)
    ' Do text validation
    If Not r.IsMatch(Trim(txtModbusID5.Text)) Then

      MsgBox("Please use 1 to 255 decimal number", MsgBoxStyle.OkOnly, "Mod bus ID")
      txtModbusID5.SelectAll()
      txtModbusID5.Focus()
      txtModbusID5.BackColor = System.Drawing.Color.Yellow ' make backgroung change to Yellow if input is error
    Else
      If CInt(txtModbusID5.Text) > 255 OrElse CInt(txtModbusID5.Text) = 0 Then
        MsgBox("Please use 1 to 255 decimal number", MsgBoxStyle.OkOnly, "Mod bus ID")
        txtModbusID5.SelectAll()
        txtModbusID5.Focus()
        txtModbusID5.BackColor = System.Drawing.Color.Yellow ' make backgroung change to Yellow if input is error
      Else ' Check modbus ID5
        ' Make sure modbus ID5 is different from ID4
        If OtherModbusID(txtModbusID4.Text) = CInt(txtModbusID5.Text) Then
          MsgBox("Modbus ID5 is equal to Modbus ID4, Please use different number ", MsgBoxStyle.OkOnly, "Mod bus ID")
          txtModbusID5.SelectAll()
          txtModbusID5.Focus()
          txtModbusID5.BackColor = System.Drawing.Color.Yellow ' make backgroung change to Yellow if input is error
        Else ' Check modbus ID5
          ' Make sure modbus ID5 is different from ID3
          If OtherModbusID(txtModbusID3.Text) = CInt(txtModbusID5.Text) Then
            MsgBox("Modbus ID5 is equal to Modbus ID3, Please use different number ", MsgBoxStyle.OkOnly, "Mod bus ID")
            txtModbusID5.SelectAll()
            txtModbusID5.Focus()
            txtModbusID5.BackColor = System.Drawing.Color.Yellow ' make backgroung change to Yellow if input is error
          Else ' Check modbus ID5
            ' Make sure modbus ID5 is different from ID2
            If OtherModbusID(txtModbusID2.Text) = CInt(txtModbusID5.Text) Then
              MsgBox("Modbus ID5 is equal to Modbus ID2, Please use different number ", MsgBoxStyle.OkOnly, "Mod bus ID")
              txtModbusID5.SelectAll()
              txtModbusID5.Focus()
              txtModbusID5.BackColor = System.Drawing.Color.Yellow ' make backgroung change to Yellow if input is error
            Else ' Check modbus ID5
              ' Make sure modbus ID5 is different from ID1
              If OtherModbusID(txtModbusID1.Text) = CInt(txtModbusID5.Text) Then
                MsgBox("Modbus ID5 is equal to Modbus ID1, Please use different number ", MsgBoxStyle.OkOnly, "Mod bus ID")
                txtModbusID5.SelectAll()
                txtModbusID5.Focus()
                txtModbusID5.BackColor = System.Drawing.Color.Yellow ' make backgroung change to Yellow if input is error
              Else
                txtModbusID5.BackColor = System.Drawing.SystemColors.Window ' make backgroung change to original color
              End If
            End If
          End If
        End If
      End If
    End If
  End Sub

	' Returns the number in another ID box, or -1 when its text is not a number, so it matches no ID.
	Private Function OtherModbusID(ByVal t As String) As Integer
		Dim n As Integer
		If Integer.TryParse(Trim(t), n) Then Return n
		Return -1
	End Function

	Private Sub txtWatchdogPeriods_1to4_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtWatchdogPeriods_1to4.Validating
		' The pattern allows up to five digits after leading zeros, so 65536 to 99999 pass here
		' and are rejected by the numeric check. Any matching value still fits in an Integer.
		Dim pattern As String = "^[0]*\d{1,5}$" ' from 1 to 65535
		Dim r As Regex = New Regex(pattern)
    ' Do text validation
		If Not r.IsMatch(Trim(txtWatchdogPeriods_1to4.Text)) Then
			MsgBox("Please use 1 to 65535 decimal number", MsgBoxStyle.OkOnly, "Watchdog Periods")
			txtWatchdogPeriods_1to4.SelectAll()
			txtWatchdogPeriods_1to4.Focus()
			txtWatchdogPeriods_1to4.BackColor = System.Drawing.Color.Yellow ' make backgroung change to Yellow if input is error
		Else
			' Zero is rejected as well as anything above 65535.
			If CInt(txtWatchdogPeriods_1to4.Text) > 65535 OrElse CInt(txtWatchdogPeriods_1to4.Text) = 0 Then
				MsgBox("Please use 1 to 65535 decimal number", MsgBoxStyle.OkOnly, "Watchdog Periods")
				txtWatchdogPeriods_1to4.SelectAll()
				txtWatchdogPeriods_1to4.Focus()
				txtWatchdogPeriods_1to4.BackColor = System.Drawing.Color.Yellow ' make backgroung change to Yellow if input is error
			Else
				txtWatchdogPeriods_1to4.BackColor = System.Drawing.SystemColors.Window ' make backgroung change to original color
			End If
		End If
	End Sub

	''' <summary>
	''' The address rule lives in Verify_txtWatchdogAddr_1to4 so the checkbox handlers can run the
	''' same check.
	''' </summary>
	Private Sub txtWatchdogAddr_1to4_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtWatchdogAddr_1to4.Validating
		Verify_txtWatchdogAddr_1to4()
	End Sub

	Private Sub chkWatchdogEnable_1to4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWatchdogEnable_1to4.CheckedChanged
		If chkWatchdogEnable_1to4.Checked = True Then

			txtWatchdogPeriods_1to4.Enabled = True

      chkWatchdogInWriteReg_1to4.Enabled = True

			txtWatchdogAddr_1to4.Enabled = True
			txtWatchdogPreset_1to4.Enabled = True
			rdoWatchdogType0_1to4.Enabled = True
			rdoWatchdogType1_1to4.Enabled = True
			' Type 2 is offered only when chkWatchdogInWriteReg_1to4 is checked. It is unchecked
			' before it is disabled, so a disabled option never stays selected.
			If chkWatchdogInWriteReg_1to4.Checked = True Then
				rdoWatchdogType2_1to4.Enabled = True
			Else
				rdoWatchdogType2_1to4.Checked = False
				rdoWatchdogType2_1to4.Enabled = False
			End If
			' The address is checked after the controls are enabled, so it is judged against the
			' current write-register state.
			Verify_txtWatchdogAddr_1to4()
		Else
			' Disabling leaves every value and check state as it is, so enabling again brings back
			' the previous settings.
			txtWatchdogPeriods_1to4.Enabled = False
      chkWatchdogInWriteReg_1to4.Enabled = False

			txtWatchdogAddr_1to4.Enabled = False
			txtWatchdogPreset_1to4.Enabled = False
			rdoWatchdogType0_1to4.Enabled = False
			rdoWatchdogType1_1to4.Enabled = False
			rdoWatchdogType2_1to4.Enabled = False

    End If
	End Sub

	Private Sub chkWatchdogInWriteReg_1to4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWatchdogInWriteReg_1to4.CheckedChanged
		If chkWatchdogInWriteReg_1to4.Checked = True Then
			rdoWatchdogType2_1to4.Enabled = True

      If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
        ' The first character of the address is swapped and the rest is kept, so "30010" becomes
        ' "40010". A one-character address becomes just "4", and empty text is left alone.
        txtWatchdogAddr_1to4.Text = "4" + Trim(txtWatchdogAddr_1to4.Text).Substring(1)
        Verify_txtWatchdogAddr_1to4()
      End If
    Else
      ' This follows the same rule as enabling: type 2 is cleared before it is disabled.
      rdoWatchdogType2_1to4.Checked = False
      rdoWatchdogType2_1to4.Enabled = False

      ' With write register unchecked, the new first character follows
      ' chkUseHoldingReplaceInput_1to4: "4" when it is checked, "3" otherwise.
      If chkUseHoldingReplaceInput_1to4.Checked = True Then
        If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
          txtWatchdogAddr_1to4.Text = "4" + Trim(txtWatchdogAddr_1to4.Text).Substring(1)
          Verify_txtWatchdogAddr_1to4()
        End If
      Else
        If Trim(txtWatchdogAddr_1to4.Text).Length > 0 Then
          txtWatchdogAddr_1to4.Text = "3" + Trim(txtWatchdogAddr_1to4.Text).Substring(1)
          Verify_txtWatchdogAddr_1to4()
        End If
      End If

    End If

    ' This runs on every toggle, even when the address is empty, so the address is always checked
    ' again against the new checkbox state.
    Verify_txtWatchdogAddr_1to4()

	End Sub


	Private Sub txtWatchdogPreset_1to4_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtWatchdogPreset_1to4.Validating
		' This uses the same 1 to 65535 rule as the watchdog periods.
		Dim pattern As String = "^[0]*\d{1,5}$" ' from 1 to 65535
		Dim r As Regex = New Regex(pattern)
    ' Do text validation
    If Not r.IsMatch(Trim(txtWatchdogPreset_1to4.Text)) Then
      MsgBox("Please use 1 to 65535 decimal number", MsgBoxStyle.OkOnly, "Watchdog Preset")
      txtWatchdogPreset_1to4.SelectAll()
      txtWatchdogPreset_1to4.Focus()
      txtWatchdogPreset_1to4.BackColor = System.Drawing.Color.Yellow ' make backgroung change to Yellow if input is error
    Else
      If CInt(txtWatchdogPreset_1to4.Text) > 65535 OrElse CInt(txtWatchdogPreset_1to4.Text) = 0 Then
        MsgBox("Please use 1 to 65535 decimal number", MsgBoxStyle.OkOnly, "Watchdog Preset")
        txtWatchdogPreset_1to4.SelectAll()
        txtWatchdogPreset_1to4.Focus()
        txtWatchdogPreset_1to4.BackColor = System.Drawing.Color.Yellow ' make backgroung change to Yellow if input is error
      Else
        txtWatchdogPreset_1to4.BackColor = System.Drawing.SystemColors.Window ' make backgroung change to original color
      End If
    End If
  End Sub

End Class
