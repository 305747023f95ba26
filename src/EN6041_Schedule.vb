' Edits weld schedules and their input events, held in two in-memory tables with 100 rows each:
' Schedule_data and Event_Data. Each control on the Schedule and Event pages has a change handler.
' The handler checks the shown value against a (min, max) table, converts it to the stored scale,
' and writes it into the selected schedule's word through a ByRef array element; an out-of-range
' value only turns the control red. Bit flags in words 1 and 22 are set and cleared directly, and
' the flag handlers also enable or disable the inputs that depend on them. Load_Schedule_Page and
' Load_Event_Page run the other way: they set each control from its stored word, and the change
' events this raises store the shown value back. Schedule handlers address the row through the
' schedule spinner, while the loader uses Schedule_Number, so the two must agree whenever a load
' runs.
Imports System.IO.Ports
Imports System.Math
Imports Microsoft.VisualBasic

Partial Public Class EN6041
    Inherits System.Windows.Forms.Form

    ' --------------------------------------------------------------------------------
    ' Schedule Number
    ' --------------------------------------------------------------------------------
    Private Sub NumericUpDown_Schedule_Number_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Schedule_Number.ValueChanged
        ' Schedule_Number is an Integer, so the spinner's Decimal value converts on assignment. It
        ' is set before the load because Load_Schedule_Page reads only Schedule_Number, while
        ' every handler the load triggers writes through the spinner's value. Setting it first
        ' makes both name the same row for the whole load.
        Schedule_Number = NumericUpDown_Schedule_Number.Value
        ' No save of the schedule shown before is needed here, because every edit was written into
        ' its row when it was made. Only the newly selected row is read, and the handlers the load
        ' raises write into that row.
        Load_Schedule_Page()
    End Sub

    ' --------------------------------------------------------------------------------
    ' Squeeze Time
    ' --------------------------------------------------------------------------------
    Private Sub NumericUpDown_Squeeze_Time_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Squeeze_Time.ValueChanged
        ' Squeeze time is word 0, checked against 0-99 with no scaling. The array element is
        ' passed ByRef, so the helper's assignment lands directly in Schedule_data. An
        ' out-of-range value leaves the stored word as it was and only turns the spinner red.
        Save_Schedule_NumericUpDown(NumericUpDown_Squeeze_Time, Schedule_data(NumericUpDown_Schedule_Number.Value, 0), 0)
    End Sub

    ' --------------------------------------------------------------------------------
    ' Valve 1 --> 5 Check box for Schedule
    ' --------------------------------------------------------------------------------
    Private Sub CheckBox_Valve1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Valve1.CheckedChanged
        ' Valves 1 to 5 are bits 0 to 4 (&H1 to &H10) of word 1.
        If CheckBox_Valve1.Checked = True Then
            ' ORing sets bit 0 alone and keeps valves 2-8 as they were. The eight valve handlers
            ' differ only in their mask, and each clear mask is the 16-bit complement of its set
            ' mask.
            Schedule_data(NumericUpDown_Schedule_Number.Value, 1) = Schedule_data(NumericUpDown_Schedule_Number.Value, 1) Or &H1
        Else
            ' &HFFFE clears bit 0 and keeps bits 1-15. Word 1 is limited to 0-255, so in a valid
            ' word the kept upper byte is zero.
            Schedule_data(NumericUpDown_Schedule_Number.Value, 1) = Schedule_data(NumericUpDown_Schedule_Number.Value, 1) And &HFFFE
        End If
    End Sub

    ''' <summary>
    ''' Valve 2 is bit 1 of word 1 and follows the same set/clear pattern as valve 1.
    ''' </summary>
    Private Sub CheckBox_Valve2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Valve2.CheckedChanged
        If CheckBox_Valve2.Checked = True Then
            ' For example, a word of &H05 (valves 1 and 3 on) becomes &H07 when valve 2 is
            ' checked.
            Schedule_data(NumericUpDown_Schedule_Number.Value, 1) = Schedule_data(NumericUpDown_Schedule_Number.Value, 1) Or &H2
        Else
            ' &HFFFD is the complement of &H2, so &H07 goes back to &H05 and no other valve bit
            ' changes.
            Schedule_data(NumericUpDown_Schedule_Number.Value, 1) = Schedule_data(NumericUpDown_Schedule_Number.Value, 1) And &HFFFD
        End If
    End Sub

    Private Sub CheckBox_Valve3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Valve3.CheckedChanged
        If CheckBox_Valve3.Checked = True Then
            ' Valve 3 is bit 2: &H04 set, &HFFFB to clear.
            Schedule_data(NumericUpDown_Schedule_Number.Value, 1) = Schedule_data(NumericUpDown_Schedule_Number.Value, 1) Or &H4
        Else
            Schedule_data(NumericUpDown_Schedule_Number.Value, 1) = Schedule_data(NumericUpDown_Schedule_Number.Value, 1) And &HFFFB
        End If
    End Sub

    Private Sub CheckBox_Valve4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Valve4.CheckedChanged
        If CheckBox_Valve4.Checked = True Then
            ' Valve 4 is bit 3 (&H08). It shares word 1 with the other seven valves, so each
            ' handler must touch only its own bit.
            Schedule_data(NumericUpDown_Schedule_Number.Value, 1) = Schedule_data(NumericUpDown_Schedule_Number.Value, 1) Or &H8
        Else
            Schedule_data(NumericUpDown_Schedule_Number.Value, 1) = Schedule_data(NumericUpDown_Schedule_Number.Value, 1) And &HFFF7
        End If
    End Sub

    Private Sub CheckBox_Valve5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Valve5.CheckedChanged
        If CheckBox_Valve5.Checked = True Then
            ' Valve 5 is bit 4 (&H10), the last of the first group of five.
            Schedule_data(NumericUpDown_Schedule_Number.Value, 1) = Schedule_data(NumericUpDown_Schedule_Number.Value, 1) Or &H10
        Else
            Schedule_data(NumericUpDown_Schedule_Number.Value, 1) = Schedule_data(NumericUpDown_Schedule_Number.Value, 1) And &HFFEF
        End If
    End Sub

    ' --------------------------------------------------------------------------------
    ' Valve 6 --> 7 --> 8 Check box for Schedule
    ' --------------------------------------------------------------------------------
    Private Sub CheckBox_Valve6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Valve6.CheckedChanged
        ' Valves 6-8 are bits 5-7 of the same word 1 as valves 1-5. That way all eight valves fit
        ' in one byte, inside the 0-255 range that word 1 is checked against on load.
        If CheckBox_Valve6.Checked = True Then
            Schedule_data(NumericUpDown_Schedule_Number.Value, 1) = Schedule_data(NumericUpDown_Schedule_Number.Value, 1) Or &H20
        Else
            Schedule_data(NumericUpDown_Schedule_Number.Value, 1) = Schedule_data(NumericUpDown_Schedule_Number.Value, 1) And &HFFDF
        End If
    End Sub

    Private Sub CheckBox_Valve7_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Valve7.CheckedChanged
        If CheckBox_Valve7.Checked = True Then
            ' Valve 7 is bit 6 (&H40), cleared with &HFFBF.
            Schedule_data(NumericUpDown_Schedule_Number.Value, 1) = Schedule_data(NumericUpDown_Schedule_Number.Value, 1) Or &H40
        Else
            Schedule_data(NumericUpDown_Schedule_Number.Value, 1) = Schedule_data(NumericUpDown_Schedule_Number.Value, 1) And &HFFBF
        End If
    End Sub

    Private Sub CheckBox_Valve8_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Valve8.CheckedChanged
        If CheckBox_Valve8.Checked = True Then
            ' Valve 8 is the top bit of the byte. With all eight valves checked, the word is &HFF
            ' = 255, the highest value word 1 accepts.
            Schedule_data(NumericUpDown_Schedule_Number.Value, 1) = Schedule_data(NumericUpDown_Schedule_Number.Value, 1) Or &H80
        Else
            ' &HFF7F clears bit 7 only. For example, &HFF (all valves on) becomes &H7F.
            Schedule_data(NumericUpDown_Schedule_Number.Value, 1) = Schedule_data(NumericUpDown_Schedule_Number.Value, 1) And &HFF7F
        End If
    End Sub

    ' --------------------------------------------------------------------------------
    ' PV Pressure
    ' --------------------------------------------------------------------------------
    Private Sub NumericUpDown_PV_Pressure_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_PV_Pressure.ValueChanged
        ' PV pressure is word 2, stored 100 above what is shown: a shown 250 is stored as 350.
        ' Because the stored range is 100-1099, the spinner value is accepted for 0-999.
        Save_Schedule_Force(NumericUpDown_PV_Pressure, Schedule_data(NumericUpDown_Schedule_Number.Value, 2), 2)
    End Sub

    ' --------------------------------------------------------------------------------
    ' PV Trigger
    ' --------------------------------------------------------------------------------
    Private Sub NumericUpDown_PV_Trigger_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_PV_Trigger.ValueChanged
        ' PV trigger is word 3, on the same +100 scale. Its spinner is enabled only when a
        ' pressure-sense mode other than index 0 is chosen (see the Psense handler).
        Save_Schedule_Force(NumericUpDown_PV_Trigger, Schedule_data(NumericUpDown_Schedule_Number.Value, 3), 3)
    End Sub

    ' --------------------------------------------------------------------------------
    '	Force Monitor Enable
    ' --------------------------------------------------------------------------------
    Private Sub CheckBox_Force_Monitor_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Force_Monitor.CheckedChanged
        ' The force monitor is bit &H10 (bit 4) of word 22. It gates the PV high and low limits
        ' and the force pre-limit checkbox, and through IPSC_Set_Display it also gates the IPS
        ' calibration group.
        If CheckBox_Force_Monitor.Checked = True Then
            Schedule_data(NumericUpDown_Schedule_Number.Value, 22) = Schedule_data(NumericUpDown_Schedule_Number.Value, 22) Or &H10
            NumericUpDown_PV_High.Enabled = True
            NumericUpDown_PV_Low.Enabled = True

            ' The pre-limit checkbox becomes usable together with the monitor. Its value spinner
            ' follows the stored pre-limit bit &H200, not the checkbox, so switching the monitor
            ' back on restores the spinner's state from the data.
            CheckBox_Force_Pre_Limit.Enabled = True
            If (Schedule_data(Schedule_Number, 22) And &H200) = 0 Then
                NumericUpDown_Force_Pre_Limit.Enabled = False
            Else
                NumericUpDown_Force_Pre_Limit.Enabled = True
            End If
        Else
            ' &HFFEF clears only bit 4. The pre-limit bit &H200 is kept, so the pre-limit choice
            ' survives switching the monitor off and on again.
            Schedule_data(NumericUpDown_Schedule_Number.Value, 22) = Schedule_data(NumericUpDown_Schedule_Number.Value, 22) And &HFFEF
            NumericUpDown_PV_High.Enabled = False
            NumericUpDown_PV_Low.Enabled = False
            ' With the monitor off, every dependent input is disabled whatever the pre-limit bit
            ' says. Load_Schedule_Page relies on this: it runs this handler after the pre-limit
            ' handlers so that this result wins.
            CheckBox_Force_Pre_Limit.Enabled = False
            NumericUpDown_Force_Pre_Limit.Enabled = False
        End If

        ' This call comes after the flag is written, because IPSC_Set_Display reads bit &H10 from
        ' the stored word, not from the checkbox.
        IPSC_Set_Display()
    End Sub

    ' --------------------------------------------------------------------------------
    '	Force Pre-Limit
    ' --------------------------------------------------------------------------------
    Private Sub CheckBox_Force_Pre_Limit_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Force_Pre_Limit.CheckedChanged
        ' The force pre-limit is bit &H200 (bit 9) of word 22.
        If CheckBox_Force_Pre_Limit.Checked = True Then
            Schedule_data(NumericUpDown_Schedule_Number.Value, 22) = Schedule_data(NumericUpDown_Schedule_Number.Value, 22) Or &H200
            ' The user can reach this checkbox only while the monitor is on, since the monitor
            ' handler disables it otherwise. During a load, the monitor handler runs afterwards
            ' and settles the spinner's enabled state.
            NumericUpDown_Force_Pre_Limit.Enabled = True
        Else
            ' &HFDFF clears bit 9 only. The stored pre-limit value in word 29 is kept, ready for
            ' when the box is checked again.
            Schedule_data(NumericUpDown_Schedule_Number.Value, 22) = Schedule_data(NumericUpDown_Schedule_Number.Value, 22) And &HFDFF
            NumericUpDown_Force_Pre_Limit.Enabled = False
        End If

        ' IPSC_Set_Display depends only on bit &H10, so this re-applies the group state that the
        ' force monitor already set. It keeps the group in step after every flag write.
        IPSC_Set_Display()
    End Sub

    ' --------------------------------------------------------------------------------
    '	Force Pre-Limit Value
    ' --------------------------------------------------------------------------------
    Private Sub NumericUpDown_Force_Pre_Limit_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Force_Pre_Limit.ValueChanged
        ' The force pre-limit value is word 29, on the same +100 scale and 100-1099 stored range
        ' as the PV forces.
        Save_Schedule_Force(NumericUpDown_Force_Pre_Limit, Schedule_data(NumericUpDown_Schedule_Number.Value, 29), 29)
    End Sub

    ' --------------------------------------------------------------------------------
    ' PV High
    ' --------------------------------------------------------------------------------
    Private Sub NumericUpDown_PV_High_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_PV_High.ValueChanged
        ' The PV high limit is word 4, on the +100 scale: a shown 800 is stored as 900.
        Save_Schedule_Force(NumericUpDown_PV_High, Schedule_data(NumericUpDown_Schedule_Number.Value, 4), 4)
    End Sub

    ' --------------------------------------------------------------------------------
    ' PV Low
    ' --------------------------------------------------------------------------------
    Private Sub NumericUpDown_PV_Low_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_PV_Low.ValueChanged
        ' The PV low limit is word 5, stored 100 above its shown value like the high limit. It is
        ' checked only against its own range.
        Save_Schedule_Force(NumericUpDown_PV_Low, Schedule_data(NumericUpDown_Schedule_Number.Value, 5), 5)
    End Sub

    ' --------------------------------------------------------------------------------
    ' Weld 1 Time
    ' --------------------------------------------------------------------------------
    Private Sub NumericUpDown_Weld1_Time_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Weld1_Time.ValueChanged
        ' Weld 1 time is word 6, with a range of 0-99 and no scaling.
        Save_Schedule_NumericUpDown(NumericUpDown_Weld1_Time, Schedule_data(NumericUpDown_Schedule_Number.Value, 6), 6)
    End Sub

    ' --------------------------------------------------------------------------------
    ' Weld 1 Heat
    ' --------------------------------------------------------------------------------
    Private Sub NumericUpDown_Weld1_Heat_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Weld1_Heat.ValueChanged
        ' Weld 1 heat is word 7, range 0-99. Its spinner is enabled only in PW mode, that is, when
        ' bit &H1 of word 22 is clear.
        Save_Schedule_NumericUpDown(NumericUpDown_Weld1_Heat, Schedule_data(NumericUpDown_Schedule_Number.Value, 7), 7)
    End Sub

    ' --------------------------------------------------------------------------------
    ' Weld 1 Current
    ' --------------------------------------------------------------------------------
    Private Sub NumericUpDown_Weld1_Current_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Weld1_Current.ValueChanged
        ' Weld 1 current is word 8, stored in hundredths: a shown 12.5 becomes 1250. The 0-5000
        ' stored range means the spinner is accepted for 0-50. The spinner is enabled only in CC
        ' mode.
        Save_Schedule_Current(NumericUpDown_Weld1_Current, Schedule_data(NumericUpDown_Schedule_Number.Value, 8), 8)
    End Sub

    ' --------------------------------------------------------------------------------
    ' Weld 1 Current High
    ' --------------------------------------------------------------------------------
    Private Sub NumericUpDown_Weld1_High_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Weld1_High.ValueChanged
        ' The weld 1 current high limit is word 9, on the hundredths scale. Its spinner is enabled
        ' only while the current 1 monitor is on.
        Save_Schedule_Current(NumericUpDown_Weld1_High, Schedule_data(NumericUpDown_Schedule_Number.Value, 9), 9)
    End Sub

    ' --------------------------------------------------------------------------------
    ' Weld 1 Current Low
    ' --------------------------------------------------------------------------------
    Private Sub NumericUpDown_Weld1_Low_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Weld1_Low.ValueChanged
        ' The weld 1 current low limit is word 10, stored like the high limit: a shown 8 is stored
        ' as 800.
        Save_Schedule_Current(NumericUpDown_Weld1_Low, Schedule_data(NumericUpDown_Schedule_Number.Value, 10), 10)
    End Sub

    ' --------------------------------------------------------------------------------
    ' Cool 1 Time
    ' --------------------------------------------------------------------------------
    Private Sub NumericUpDown_Cool1_Time_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Cool1_Time.ValueChanged
        ' Cool 1 time is word 11, range 0-99.
        Save_Schedule_NumericUpDown(NumericUpDown_Cool1_Time, Schedule_data(NumericUpDown_Schedule_Number.Value, 11), 11)
    End Sub

    ' --------------------------------------------------------------------------------
    ' Slope Time
    ' --------------------------------------------------------------------------------
    Private Sub NumericUpDown_Slope_Time_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Slope_Time.ValueChanged
        ' Slope time is word 12, range 0-99, and sits between cool 1 and weld 2 in the stored
        ' sequence.
        Save_Schedule_NumericUpDown(NumericUpDown_Slope_Time, Schedule_data(NumericUpDown_Schedule_Number.Value, 12), 12)
    End Sub

    ' --------------------------------------------------------------------------------
    ' Weld 2 Time
    ' --------------------------------------------------------------------------------
    Private Sub NumericUpDown_Weld2_Time_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Weld2_Time.ValueChanged
        ' Weld 2 time is word 13. The second pulse mirrors weld 1 in words 13-17: time, heat,
        ' current, high, low.
        Save_Schedule_NumericUpDown(NumericUpDown_Weld2_Time, Schedule_data(NumericUpDown_Schedule_Number.Value, 13), 13)
    End Sub

    ' --------------------------------------------------------------------------------
    ' Weld 2 Heat
    ' --------------------------------------------------------------------------------
    Private Sub NumericUpDown_Weld2_Heat_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Weld2_Heat.ValueChanged
        ' Weld 2 heat is word 14. It is enabled when bit &H4 of word 22 is clear (PW mode for weld
        ' 2).
        Save_Schedule_NumericUpDown(NumericUpDown_Weld2_Heat, Schedule_data(NumericUpDown_Schedule_Number.Value, 14), 14)
    End Sub

    ' --------------------------------------------------------------------------------
    ' Weld 2 Current
    ' --------------------------------------------------------------------------------
    Private Sub NumericUpDown_Weld2_Current_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Weld2_Current.ValueChanged
        ' Weld 2 current is word 15, in hundredths: a shown 30 is stored as 3000.
        Save_Schedule_Current(NumericUpDown_Weld2_Current, Schedule_data(NumericUpDown_Schedule_Number.Value, 15), 15)
    End Sub

    ' --------------------------------------------------------------------------------
    ' Weld 2 Current High
    ' --------------------------------------------------------------------------------
    Private Sub NumericUpDown_Weld2_High_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Weld2_High.ValueChanged
        ' The weld 2 current high limit is word 16, on the hundredths scale, and is used while the
        ' current 2 monitor is on.
        Save_Schedule_Current(NumericUpDown_Weld2_High, Schedule_data(NumericUpDown_Schedule_Number.Value, 16), 16)
    End Sub

    ' --------------------------------------------------------------------------------
    ' Weld 2 Current Low
    ' --------------------------------------------------------------------------------
    Private Sub NumericUpDown_Weld2_Low_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Weld2_Low.ValueChanged
        ' The weld 2 current low limit is word 17, in hundredths like its high limit.
        Save_Schedule_Current(NumericUpDown_Weld2_Low, Schedule_data(NumericUpDown_Schedule_Number.Value, 17), 17)
    End Sub

    ' --------------------------------------------------------------------------------
    ' Cool 2 Time
    ' --------------------------------------------------------------------------------
    Private Sub NumericUpDown_Cool2_Time_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Cool2_Time.ValueChanged
        ' Cool 2 time is word 18, range 0-99.
        Save_Schedule_NumericUpDown(NumericUpDown_Cool2_Time, Schedule_data(NumericUpDown_Schedule_Number.Value, 18), 18)
    End Sub

    ' --------------------------------------------------------------------------------
    '	Hold Time
    ' --------------------------------------------------------------------------------
    Private Sub NumericUpDown_Hold_Time_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Hold_Time.ValueChanged
        ' Hold time is word 19, range 0-99.
        Save_Schedule_NumericUpDown(NumericUpDown_Hold_Time, Schedule_data(NumericUpDown_Schedule_Number.Value, 19), 19)
    End Sub

    ' --------------------------------------------------------------------------------
    '	Off Time
    ' --------------------------------------------------------------------------------
    Private Sub NumericUpDown_Off_Time_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Off_Time.ValueChanged
        ' Off time is word 20, range 0-99.
        Save_Schedule_NumericUpDown(NumericUpDown_Off_Time, Schedule_data(NumericUpDown_Schedule_Number.Value, 20), 20)
    End Sub

    ' --------------------------------------------------------------------------------
    '	Impluse Force
    ' --------------------------------------------------------------------------------
    Private Sub NumericUpDown_Impulse_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Impulse.ValueChanged
        ' Impulse is word 21. Its range is only 0-9, the narrowest of the sequence words 6-21;
        ' every other word in that span is limited to 0-99 or 0-5000.
        Save_Schedule_NumericUpDown(NumericUpDown_Impulse, Schedule_data(NumericUpDown_Schedule_Number.Value, 21), 21)
    End Sub
    ' --------------------------------------------------------------------------------
    '	Weld 1 Heat PW
    ' --------------------------------------------------------------------------------
    Private Sub RadioButton_Weld1_PW_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_Weld1_PW.CheckedChanged
        ' The PW and CC radio buttons share bit &H1 of word 22: clear means PW (heat spinner live)
        ' and set means CC (current spinner live). A change of selection can raise CheckedChanged
        ' on both buttons. Both handlers write the same bit and enable the same spinner, so the
        ' order in which they run does not matter.
        If RadioButton_Weld1_PW.Checked = True Then
            Schedule_data(NumericUpDown_Schedule_Number.Value, 22) = Schedule_data(NumericUpDown_Schedule_Number.Value, 22) And &HFFFE
            NumericUpDown_Weld1_Heat.Enabled = True
            NumericUpDown_Weld1_Current.Enabled = False
        Else
            Schedule_data(NumericUpDown_Schedule_Number.Value, 22) = Schedule_data(NumericUpDown_Schedule_Number.Value, 22) Or &H1
            NumericUpDown_Weld1_Heat.Enabled = False
            NumericUpDown_Weld1_Current.Enabled = True
        End If
    End Sub

    ' --------------------------------------------------------------------------------
    '	Weld 1 Current CC
    ' --------------------------------------------------------------------------------
    Private Sub RadioButton_Weld1_CC_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_Weld1_CC.CheckedChanged
        ' This mirrors the PW handler: CC checked gives the same bit value and enabled spinners as
        ' PW unchecked. Load_Schedule_Page calls only this one of the pair to settle weld 1's
        ' mode.
        If RadioButton_Weld1_CC.Checked = True Then
            Schedule_data(NumericUpDown_Schedule_Number.Value, 22) = Schedule_data(NumericUpDown_Schedule_Number.Value, 22) Or &H1
            NumericUpDown_Weld1_Heat.Enabled = False
            NumericUpDown_Weld1_Current.Enabled = True
        Else
            Schedule_data(NumericUpDown_Schedule_Number.Value, 22) = Schedule_data(NumericUpDown_Schedule_Number.Value, 22) And &HFFFE
            NumericUpDown_Weld1_Heat.Enabled = True
            NumericUpDown_Weld1_Current.Enabled = False
        End If
    End Sub

    ' --------------------------------------------------------------------------------
    '	Current 1 Monitor
    ' --------------------------------------------------------------------------------
    Private Sub CheckBox_Current1_Monitor_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Current1_Monitor.CheckedChanged
        ' The current 1 monitor is bit &H2 of word 22. Like the force monitor, it gates the high
        ' and low spinners and the pre-limit checkbox, while the pre-limit spinner follows the
        ' stored bit &H400.
        If CheckBox_Current1_Monitor.Checked = True Then
            Schedule_data(NumericUpDown_Schedule_Number.Value, 22) = Schedule_data(NumericUpDown_Schedule_Number.Value, 22) Or &H2
            NumericUpDown_Weld1_High.Enabled = True
            NumericUpDown_Weld1_Low.Enabled = True
            CheckBox_Current1_Pre_Limit.Enabled = True
            ' As with the force monitor, the pre-limit spinner is driven by the stored bit in row
            ' Schedule_Number rather than by the checkbox.
            If (Schedule_data(Schedule_Number, 22) And &H400) = 0 Then
                NumericUpDown_Current1_Pre_Limit.Enabled = False
            Else
                NumericUpDown_Current1_Pre_Limit.Enabled = True
            End If
        Else
            ' &HFFFD clears bit 1 only. Bit &H400 and the pre-limit value in word 31 are kept.
            Schedule_data(NumericUpDown_Schedule_Number.Value, 22) = Schedule_data(NumericUpDown_Schedule_Number.Value, 22) And &HFFFD
            NumericUpDown_Weld1_High.Enabled = False
            NumericUpDown_Weld1_Low.Enabled = False
            CheckBox_Current1_Pre_Limit.Enabled = False
            NumericUpDown_Current1_Pre_Limit.Enabled = False
        End If
    End Sub

    ' --------------------------------------------------------------------------------
    '	Current 1 Pre-limit
    ' --------------------------------------------------------------------------------
    Private Sub CheckBox_Current1_Pre_Limit_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Current1_Pre_Limit.CheckedChanged
        ' The current 1 pre-limit is bit &H400 (bit 10) of word 22.
        If CheckBox_Current1_Pre_Limit.Checked = True Then
            Schedule_data(NumericUpDown_Schedule_Number.Value, 22) = Schedule_data(NumericUpDown_Schedule_Number.Value, 22) Or &H400
            NumericUpDown_Current1_Pre_Limit.Enabled = True
        Else
            ' &HFBFF clears bit 10 only.
            Schedule_data(NumericUpDown_Schedule_Number.Value, 22) = Schedule_data(NumericUpDown_Schedule_Number.Value, 22) And &HFBFF
            NumericUpDown_Current1_Pre_Limit.Enabled = False
        End If
    End Sub

    ' --------------------------------------------------------------------------------
    '	Current 1 Pre-limit Value
    ' --------------------------------------------------------------------------------
    Private Sub NumericUpDown_Current1_Pre_Limit_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Current1_Pre_Limit.ValueChanged
        ' The current 1 pre-limit value is word 31, in hundredths: a shown 20 is stored as 2000.
        Save_Schedule_Current(NumericUpDown_Current1_Pre_Limit, Schedule_data(NumericUpDown_Schedule_Number.Value, 31), 31)
    End Sub

    ' --------------------------------------------------------------------------------
    '	PW 1 Monitor
    ' --------------------------------------------------------------------------------
    Private Sub CheckBox_PW1_Monitor_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_PW1_Monitor.CheckedChanged
        ' The PW 1 monitor is bit &H80 (bit 7). It has no pre-limit, so only the two PW limit
        ' spinners follow it.
        If CheckBox_PW1_Monitor.Checked = True Then
            Schedule_data(NumericUpDown_Schedule_Number.Value, 22) = Schedule_data(NumericUpDown_Schedule_Number.Value, 22) Or &H80
            NumericUpDown_W1_PW_High.Enabled = True
            NumericUpDown_W1_PW_Low.Enabled = True
        Else
            ' &HFF7F clears bit 7. The limits in words 24 and 25 are kept.
            Schedule_data(NumericUpDown_Schedule_Number.Value, 22) = Schedule_data(NumericUpDown_Schedule_Number.Value, 22) And &HFF7F
            NumericUpDown_W1_PW_High.Enabled = False
            NumericUpDown_W1_PW_Low.Enabled = False
        End If
    End Sub

    ' --------------------------------------------------------------------------------
    '	PW 1 High
    ' --------------------------------------------------------------------------------
    Private Sub NumericUpDown_W1_PW_High_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_W1_PW_High.ValueChanged
        ' PW 1 high is word 24, range 0-99, stored unscaled.
        Save_Schedule_NumericUpDown(NumericUpDown_W1_PW_High, Schedule_data(NumericUpDown_Schedule_Number.Value, 24), 24)
    End Sub

    ' --------------------------------------------------------------------------------
    '	PW 1 Low
    ' --------------------------------------------------------------------------------
    Private Sub NumericUpDown_W1_PW_Low_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_W1_PW_Low.ValueChanged
        ' PW 1 low is word 25, range 0-99.
        Save_Schedule_NumericUpDown(NumericUpDown_W1_PW_Low, Schedule_data(NumericUpDown_Schedule_Number.Value, 25), 25)
    End Sub

    ' --------------------------------------------------------------------------------
    '	PW 2 Monitor
    ' --------------------------------------------------------------------------------
    Private Sub CheckBox_PW2_Monitor_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_PW2_Monitor.CheckedChanged
        ' The PW 2 monitor is bit &H100 (bit 8), gating the limits in words 26 and 27.
        If CheckBox_PW2_Monitor.Checked = True Then
            Schedule_data(NumericUpDown_Schedule_Number.Value, 22) = Schedule_data(NumericUpDown_Schedule_Number.Value, 22) Or &H100
            NumericUpDown_W2_PW_High.Enabled = True
            NumericUpDown_W2_PW_Low.Enabled = True
        Else
            Schedule_data(NumericUpDown_Schedule_Number.Value, 22) = Schedule_data(NumericUpDown_Schedule_Number.Value, 22) And &HFEFF
            NumericUpDown_W2_PW_High.Enabled = False
            NumericUpDown_W2_PW_Low.Enabled = False
        End If
    End Sub

    ' --------------------------------------------------------------------------------
    '	PW 2 Low
    ' --------------------------------------------------------------------------------
    Private Sub NumericUpDown_W2_PW_Low_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_W2_PW_Low.ValueChanged
        ' PW 2 low is word 27 and PW 2 high is word 26, so the handlers appear here in the reverse
        ' of their word order.
        Save_Schedule_NumericUpDown(NumericUpDown_W2_PW_Low, Schedule_data(NumericUpDown_Schedule_Number.Value, 27), 27)
    End Sub

    ' --------------------------------------------------------------------------------
    '	PW 2 High
    ' --------------------------------------------------------------------------------
    Private Sub NumericUpDown_W2_PW_High_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_W2_PW_High.ValueChanged
        ' PW 2 high is word 26, range 0-99.
        Save_Schedule_NumericUpDown(NumericUpDown_W2_PW_High, Schedule_data(NumericUpDown_Schedule_Number.Value, 26), 26)
    End Sub

    ' --------------------------------------------------------------------------------
    '	Weld 2 Heat PW
    ' --------------------------------------------------------------------------------
    Private Sub RadioButton_Weld2_PW_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_Weld2_PW.CheckedChanged
        ' Weld 2 uses bit &H4 in the way weld 1 uses &H1: clear for PW with heat live, set for CC
        ' with current live.
        If RadioButton_Weld2_PW.Checked = True Then
            Schedule_data(NumericUpDown_Schedule_Number.Value, 22) = Schedule_data(NumericUpDown_Schedule_Number.Value, 22) And &HFFFB
            NumericUpDown_Weld2_Heat.Enabled = True
            NumericUpDown_Weld2_Current.Enabled = False
        Else
            Schedule_data(NumericUpDown_Schedule_Number.Value, 22) = Schedule_data(NumericUpDown_Schedule_Number.Value, 22) Or &H4
            NumericUpDown_Weld2_Heat.Enabled = False
            NumericUpDown_Weld2_Current.Enabled = True
        End If
    End Sub

    ' --------------------------------------------------------------------------------
    '	Weld 2 Heat CC
    ' --------------------------------------------------------------------------------
    Private Sub RadioButton_Weld2_CC_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_Weld2_CC.CheckedChanged
        ' This mirrors the weld 2 PW handler, and both write the same bit for the same selection.
        ' Load_Schedule_Page calls this one to settle weld 2's mode.
        If RadioButton_Weld2_CC.Checked = True Then
            Schedule_data(NumericUpDown_Schedule_Number.Value, 22) = Schedule_data(NumericUpDown_Schedule_Number.Value, 22) Or &H4
            NumericUpDown_Weld2_Heat.Enabled = False
            NumericUpDown_Weld2_Current.Enabled = True
        Else
            Schedule_data(NumericUpDown_Schedule_Number.Value, 22) = Schedule_data(NumericUpDown_Schedule_Number.Value, 22) And &HFFFB
            NumericUpDown_Weld2_Heat.Enabled = True
            NumericUpDown_Weld2_Current.Enabled = False
        End If
    End Sub

    ' --------------------------------------------------------------------------------
    '	Current 2 Monitor
    ' --------------------------------------------------------------------------------
    Private Sub CheckBox_Current2_Monitor_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Current2_Monitor.CheckedChanged
        ' The current 2 monitor is bit &H8 (bit 3). Its pre-limit bit is &H800, read from the
        ' stored word to decide whether the pre-limit spinner is live.
        If CheckBox_Current2_Monitor.Checked = True Then
            Schedule_data(NumericUpDown_Schedule_Number.Value, 22) = Schedule_data(NumericUpDown_Schedule_Number.Value, 22) Or &H8
            NumericUpDown_Weld2_High.Enabled = True
            NumericUpDown_Weld2_Low.Enabled = True
            CheckBox_Current2_Pre_Limit.Enabled = True
            If (Schedule_data(Schedule_Number, 22) And &H800) = 0 Then
                NumericUpDown_Current2_Pre_Limit.Enabled = False
            Else
                NumericUpDown_Current2_Pre_Limit.Enabled = True
            End If
        Else
            ' &HFFF7 clears bit 3 only. The pre-limit bit &H800 is kept.
            Schedule_data(NumericUpDown_Schedule_Number.Value, 22) = Schedule_data(NumericUpDown_Schedule_Number.Value, 22) And &HFFF7
            NumericUpDown_Weld2_High.Enabled = False
            NumericUpDown_Weld2_Low.Enabled = False
            CheckBox_Current2_Pre_Limit.Enabled = False
            NumericUpDown_Current2_Pre_Limit.Enabled = False
        End If
    End Sub

    ' --------------------------------------------------------------------------------
    '	Current 2 Pre-Limit
    ' --------------------------------------------------------------------------------
    Private Sub CheckBox_Current2_Pre_Limit_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Current2_Pre_Limit.CheckedChanged
        ' &H800 (bit 11) is the highest flag. With all twelve flag bits set, word 22 is &HFFF, the
        ' top of its range.
        If CheckBox_Current2_Pre_Limit.Checked = True Then
            Schedule_data(NumericUpDown_Schedule_Number.Value, 22) = Schedule_data(NumericUpDown_Schedule_Number.Value, 22) Or &H800
            NumericUpDown_Current2_Pre_Limit.Enabled = True
        Else
            ' &HF7FF clears bit 11 only.
            Schedule_data(NumericUpDown_Schedule_Number.Value, 22) = Schedule_data(NumericUpDown_Schedule_Number.Value, 22) And &HF7FF
            NumericUpDown_Current2_Pre_Limit.Enabled = False
        End If
    End Sub

    ' --------------------------------------------------------------------------------
    '	Current 2 Pre-Limit Value
    ' --------------------------------------------------------------------------------
    Private Sub NumericUpDown_Current2_Pre_Limit_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Current2_Pre_Limit.ValueChanged
        ' The current 2 pre-limit value is word 32, the last schedule word, in hundredths.
        Save_Schedule_Current(NumericUpDown_Current2_Pre_Limit, Schedule_data(NumericUpDown_Schedule_Number.Value, 32), 32)
    End Sub

    ' --------------------------------------------------------------------------------
    '	PSense Selection
    ' --------------------------------------------------------------------------------
    Private Sub ComboBox_Psense_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Psense.SelectedIndexChanged
        ' Pressure sense takes bits 5-6 (&H60) of word 22. &HFF9F clears both bits, and
        ' multiplying the index by 8 and then by 4 (that is, by 32) shifts it into place: index 2
        ' gives 64 = &H40, and index 3 gives &H60. The And &H3 keeps the result inside those two
        ' bits.
        Schedule_data(NumericUpDown_Schedule_Number.Value, 22) = (Schedule_data(NumericUpDown_Schedule_Number.Value, 22) And &HFF9F) Or ((ComboBox_Psense.SelectedIndex And &H3) * 8 * 4)
        ' Index 0 is the only mode that disables the PV trigger spinner. Word 3 keeps its stored
        ' value either way.
        If ComboBox_Psense.SelectedIndex = 0 Then
            NumericUpDown_PV_Trigger.Enabled = False
        Else
            NumericUpDown_PV_Trigger.Enabled = True
        End If
    End Sub


    ' --------------------------------------------------------------------------------
    '	Cycle mode
    ' --------------------------------------------------------------------------------
    Private Sub ComboBox_Cycle_Mode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Cycle_Mode.SelectedIndexChanged
        ' Cycle mode is word 23 and stores the list index, checked against 0-3.
        Save_Schedule_ComboBox(ComboBox_Cycle_Mode, Schedule_data(NumericUpDown_Schedule_Number.Value, 23), 23)
    End Sub

    ' --------------------------------------------------------------------------------
    '	Current Offset
    ' --------------------------------------------------------------------------------
    Private Sub NumericUpDown_Current_Offset_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Current_Offset.ValueChanged
        ' Count_i walks every schedule row when the offset is applied to all.
        Dim Count_i As Integer

        ' The current row is stored first because the copy below reads the word just written. If
        ' the value is out of range, the word keeps its old value, and that unchanged word is what
        ' gets copied.
        Save_Schedule_Offset(NumericUpDown_Current_Offset, Schedule_data(NumericUpDown_Schedule_Number.Value, 28), 28)
        ' Load_Schedule_Page clears this box while it sets the offset spinner, so only a user edit
        ' reaches the copy.
        If CheckBox_Current_Offset_All.Checked = True Then  ' apply to all
            ' 0 to 99 covers every row of Schedule_data. The current row is skipped because it
            ' already holds the value.
            For Count_i = 0 To 99
                If Not (Count_i = NumericUpDown_Schedule_Number.Value) Then
                    ' The stored 16-bit form is copied, so an offset of -5 arrives as &HFFFB in
                    ' every row.
                    Schedule_data(Count_i, 28) = Schedule_data(NumericUpDown_Schedule_Number.Value, 28)
                End If
            Next
        End If
    End Sub
    ' --------------------------------------------------------------------------------
    '	Contactor Number
    ' --------------------------------------------------------------------------------
    Private Sub NumericUpDown_Contactor_Number_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Contactor_Number.ValueChanged
        ' The contactor is shown from 1 and checked and stored from 0. A shown 1 becomes 0 and a
        ' shown 4 becomes 3, which is within word 30's range of 0-3. A shown 5 gives 4, which
        ' fails, so the word keeps its old value.
        If Check_Schedule_Invalid(NumericUpDown_Contactor_Number.Value - 1, 30) = False Then
            Schedule_data(NumericUpDown_Schedule_Number.Value, 30) = NumericUpDown_Contactor_Number.Value - 1
            ' This handler uses no Save_ helper, so it sets the colours itself, the same way the
            ' helpers do.
            NumericUpDown_Contactor_Number.ForeColor = Color.Black
        Else
            NumericUpDown_Contactor_Number.ForeColor = Color.Red
        End If
    End Sub

    ' --------------------------------------------------------------------------------
    '	Schedule data
    ' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Schedule_data layout, for schedules 0-99: word 0 squeeze; 1 valves 1-8 in bits 0-7; 2 PV
    ''' pressure; 3 PV trigger; 4/5 PV high/low; 6-21 the weld sequence (weld 1 time, heat,
    ''' current, high, low; cool 1; slope; weld 2 time, heat, current, high, low; cool 2; hold; off;
    ''' impulse); 22 flags; 23 cycle mode; 24-27 PW 1 high/low, PW 2 high/low; 28 current offset;
    ''' 29 force pre-limit; 30 contactor; 31/32 current 1/2 pre-limit. Forces are stored 100 above
    ''' what is shown, as the stepper stores them, and currents in hundredths.
    ''' </summary>
    Friend Schedule_data(99, 32) As Integer
    ''' <summary>
    ''' Schedule_Number is the row that Load_Schedule_Page shows and that the monitor handlers read
    ''' pre-limit bits from. It is set from the schedule spinner before each load.
    ''' </summary>
    Friend Schedule_Number As Integer
    ''' <summary>
    ''' (min, max) of each schedule word on the stored scale: entry Word * 2 is the minimum and
    ''' Word * 2 + 1 the maximum. The offset (word 28) is checked signed.
    ''' </summary>
    Friend Sch_Max_Min() As Integer = {0, 99, 0, 255, 100, 1099, 100, 1099, 100, 1099, 100, 1099,
        0, 99, 0, 99, 0, 5000, 0, 5000, 0, 5000, 0, 99, 0, 99,
        0, 99, 0, 99, 0, 5000, 0, 5000, 0, 5000, 0, 99, 0, 99, 0, 99, 0, 9,
        0, &HFFF, 0, 3, 0, 99, 0, 99, 0, 99, 0, 99, -20, 20, 100, 1099, 0, 3, 0, 5000, 0, 5000}

    ''' <summary>
    ''' True when Input_Data lies outside the (min, max) pair of schedule word Data_Position.
    ''' </summary>
    Public Function Check_Schedule_Invalid(ByVal Input_Data As Integer, ByVal Data_Position As Integer) As Boolean
        ' Or evaluates both comparisons; both are plain array reads. For example, word 21 with
        ' input 10 reads entries 42 and 43 (0 and 9), and 10 > 9 gives True. Data_Position must
        ' lie in 0-32, the words Sch_Max_Min holds pairs for.
        Return Input_Data < Sch_Max_Min(Data_Position * 2) Or Input_Data > Sch_Max_Min(Data_Position * 2 + 1)
    End Function

    ''' <summary>
    ''' Interface_Object is typed Object, so Value and ForeColor are resolved at run time, and any
    ''' control with those members can be passed in. A valid value is stored unscaled and shown in
    ''' black. An invalid value leaves Input_Data untouched and turns the control red, which is the
    ''' only feedback given.
    ''' </summary>
    Public Sub Save_Schedule_NumericUpDown(ByRef Interface_Object As Object, ByRef Input_Data As Integer, ByVal Data_Position As Integer)
        ' NumericUpDown.Value is a Decimal, and it converts when passed to the Integer parameter
        ' of Check_Schedule_Invalid.
        If Check_Schedule_Invalid(Interface_Object.Value, Data_Position) = False Then
            Input_Data = Interface_Object.Value
            Interface_Object.ForeColor = Color.Black
        Else
            Interface_Object.ForeColor = Color.Red
        End If
    End Sub
    ''' <summary>
    ''' The force variant of the save. The range check and the store both use the shown value plus
    ''' 100, so shown 0-999 maps to stored 100-1099.
    ''' </summary>
    Public Sub Save_Schedule_Force(ByRef Interface_Object As Object, ByRef Input_Data As Integer, ByVal Data_Position As Integer)
        ' Force is checked and stored 100 above what is shown.
        If Check_Schedule_Invalid(Interface_Object.Value + 100, Data_Position) = False Then
            ' A shown 0 is stored as 100, the bottom of the force range.
            Input_Data = Interface_Object.Value + 100
            Interface_Object.ForeColor = Color.Black
        Else
            Interface_Object.ForeColor = Color.Red
        End If
    End Sub
    ''' <summary>
    ''' Combo boxes store the selected index itself. A cleared selection gives SelectedIndex -1,
    ''' which fails every minimum of 0 and leaves the word unchanged.
    ''' </summary>
    Public Sub Save_Schedule_ComboBox(ByRef Interface_Object As Object, ByRef Input_Data As Integer, ByVal Data_Position As Integer)
        If Check_Schedule_Invalid(Interface_Object.SelectedIndex, Data_Position) = False Then
            Input_Data = Interface_Object.SelectedIndex
            Interface_Object.ForeColor = Color.Black
        Else
            Interface_Object.ForeColor = Color.Red
        End If
    End Sub
    ''' <summary>
    ''' The current variant of the save. The shown value is multiplied by 100 for both the check and
    ''' the store.
    ''' </summary>
    Public Sub Save_Schedule_Current(ByRef Interface_Object As Object, ByRef Input_Data As Integer, ByVal Data_Position As Integer)
        ' Current is checked and stored in hundredths.
        If Check_Schedule_Invalid(Interface_Object.Value * 100, Data_Position) = False Then
            ' The Decimal product converts to Integer on assignment: a shown 12.34 is stored as
            ' 1234.
            Input_Data = Interface_Object.Value * 100
            Interface_Object.ForeColor = Color.Black
        Else
            Interface_Object.ForeColor = Color.Red
        End If
    End Sub
    ''' <summary>
    ''' The offset variant of the save. Only this helper masks the value before storing it.
    ''' </summary>
    Public Sub Save_Schedule_Offset(ByRef Interface_Object As Object, ByRef Input_Data As Integer, ByVal Data_Position As Integer)
        ' The offset is checked signed and stored as a 16-bit word, a negative offset as its two's
        ' complement: -5 is stored as &HFFFB.
        If Check_Schedule_Invalid(Interface_Object.Value, Data_Position) = False Then
            ' And &HFFFF keeps the low 16 bits. A positive 5 stays 5, and -20 becomes &HFFEC
            ' (65516), which Load_Schedule_Offset turns back into -20.
            Input_Data = Interface_Object.Value And &HFFFF
            Interface_Object.ForeColor = Color.Black
        Else
            Interface_Object.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' A valid word is shown as is. An invalid word makes the control show its maximum in red.
    ''' Setting Value raises ValueChanged when the value differs, and that control's save handler
    ''' then stores the maximum into the schedule and sets black; the red is applied afterwards, so
    ''' the control stays red while the word now holds the maximum. If the control already showed
    ''' the maximum, no event fires and the out-of-range word stays stored.
    ''' </summary>
    Public Sub Load_Schedule_NumericUpDown(ByRef Interface_Object As Object, ByVal Input_Data As Integer, ByVal Data_Position As Integer)
        If Check_Schedule_Invalid(Input_Data, Data_Position) = False Then
            Interface_Object.Value = Input_Data
            Interface_Object.ForeColor = Color.Black
        Else
            ' For example, an out-of-range squeeze word shows as 99, the maximum for word 0.
            Interface_Object.Value = Sch_Max_Min(Data_Position * 2 + 1) 'maxim
            Interface_Object.ForeColor = Color.Red
        End If
    End Sub
    ''' <summary>
    ''' The force load subtracts 100: stored 350 shows 250. An invalid word shows 1099 - 100 = 999.
    ''' </summary>
    Public Sub Load_Schedule_Force(ByRef Interface_Object As Object, ByVal Input_Data As Integer, ByVal Data_Position As Integer)
        If Check_Schedule_Invalid(Input_Data, Data_Position) = False Then
            Interface_Object.Value = Input_Data - 100
            Interface_Object.ForeColor = Color.Black
        Else
            Interface_Object.Value = Sch_Max_Min(Data_Position * 2 + 1) - 100 'maxim
            Interface_Object.ForeColor = Color.Red
        End If
    End Sub
    ''' <summary>
    ''' An invalid index selects the top entry, for example index 3 for cycle mode. The
    ''' SelectedIndexChanged that follows stores that index back into the row.
    ''' </summary>
    Public Sub Load_Schedule_ComboBox(ByRef Interface_Object As Object, ByVal Input_Data As Integer, ByVal Data_Position As Integer)
        If Check_Schedule_Invalid(Input_Data, Data_Position) = False Then
            Interface_Object.SelectedIndex = Input_Data
            Interface_Object.ForeColor = Color.Black
        Else
            Interface_Object.SelectedIndex = Sch_Max_Min(Data_Position * 2 + 1) 'maxim
            Interface_Object.ForeColor = Color.Red
        End If
    End Sub
    ''' <summary>
    ''' / is floating division, so stored 1250 shows 12.5. An invalid word shows 5000 / 100 = 50.
    ''' </summary>
    Public Sub Load_Schedule_Current(ByRef Interface_Object As Object, ByVal Input_Data As Integer, ByVal Data_Position As Integer)
        If Check_Schedule_Invalid(Input_Data, Data_Position) = False Then
            Interface_Object.Value = Input_Data / 100
            Interface_Object.ForeColor = Color.Black
        Else
            Interface_Object.Value = Sch_Max_Min(Data_Position * 2 + 1) / 100 'maxim
            Interface_Object.ForeColor = Color.Red
        End If
    End Sub
    ''' <summary>
    ''' The offset load converts the stored word to a signed value before the range check and
    ''' display.
    ''' </summary>
    Public Sub Load_Schedule_Offset(ByRef Interface_Object As Object, ByVal Input_Data As Integer, ByVal Data_Position As Integer)
        ' A word above &H7FFF holds a negative offset in two's complement.
        If Input_Data > &H7FFF Then Input_Data = Input_Data - &H10000
        ' &HFFFB (65531) is above &H7FFF, so it becomes 65531 - 65536 = -5 and is then checked
        ' against -20..20 like any signed value.
        Load_Schedule_NumericUpDown(Interface_Object, Input_Data, Data_Position)
    End Sub

    ''' <summary>
    ''' Shows schedule Schedule_Number on the Schedule page. Each control that changes raises its
    ''' handler, which stores what it shows.
    ''' </summary>
    Public Sub Load_Schedule_Page()
        ' Offset_All holds the user's "apply to all" choice while the offset spinner is set.
        Dim Offset_All As Boolean

        ' Each Load_ call may raise its control's handler, which writes the shown value back into
        ' row Schedule_Number through the schedule spinner. This is why the two must match.
        Load_Schedule_NumericUpDown(NumericUpDown_Squeeze_Time, Schedule_data(Schedule_Number, 0), 0)
        ' Setting Checked raises CheckedChanged only when it changes. The valve handler then
        ' rewrites the same bit that was just read, so word 1 ends unchanged.
        CheckBox_Valve1.Checked = (Schedule_data(Schedule_Number, 1) And &H1) <> 0
        CheckBox_Valve2.Checked = (Schedule_data(Schedule_Number, 1) And &H2) <> 0
        CheckBox_Valve3.Checked = (Schedule_data(Schedule_Number, 1) And &H4) <> 0
        CheckBox_Valve4.Checked = (Schedule_data(Schedule_Number, 1) And &H8) <> 0
        CheckBox_Valve5.Checked = (Schedule_data(Schedule_Number, 1) And &H10) <> 0
        CheckBox_Valve6.Checked = (Schedule_data(Schedule_Number, 1) And &H20) <> 0
        CheckBox_Valve7.Checked = (Schedule_data(Schedule_Number, 1) And &H40) <> 0
        CheckBox_Valve8.Checked = (Schedule_data(Schedule_Number, 1) And &H80) <> 0
        ' The four PV forces are shown 100 below their stored words.
        Load_Schedule_Force(NumericUpDown_PV_Pressure, Schedule_data(Schedule_Number, 2), 2)
        Load_Schedule_Force(NumericUpDown_PV_Trigger, Schedule_data(Schedule_Number, 3), 3)
        Load_Schedule_Force(NumericUpDown_PV_High, Schedule_data(Schedule_Number, 4), 4)
        Load_Schedule_Force(NumericUpDown_PV_Low, Schedule_data(Schedule_Number, 5), 5)
        Load_Schedule_NumericUpDown(NumericUpDown_Weld1_Time, Schedule_data(Schedule_Number, 6), 6)
        Load_Schedule_NumericUpDown(NumericUpDown_Weld1_Heat, Schedule_data(Schedule_Number, 7), 7)
        ' The weld 1 currents are shown in hundredths divided out: stored 2500 shows 25.
        Load_Schedule_Current(NumericUpDown_Weld1_Current, Schedule_data(Schedule_Number, 8), 8)
        Load_Schedule_Current(NumericUpDown_Weld1_High, Schedule_data(Schedule_Number, 9), 9)
        Load_Schedule_Current(NumericUpDown_Weld1_Low, Schedule_data(Schedule_Number, 10), 10)
        Load_Schedule_NumericUpDown(NumericUpDown_Cool1_Time, Schedule_data(Schedule_Number, 11), 11)
        Load_Schedule_NumericUpDown(NumericUpDown_Slope_Time, Schedule_data(Schedule_Number, 12), 12)
        Load_Schedule_NumericUpDown(NumericUpDown_Weld2_Time, Schedule_data(Schedule_Number, 13), 13)
        Load_Schedule_NumericUpDown(NumericUpDown_Weld2_Heat, Schedule_data(Schedule_Number, 14), 14)
        Load_Schedule_Current(NumericUpDown_Weld2_Current, Schedule_data(Schedule_Number, 15), 15)
        Load_Schedule_Current(NumericUpDown_Weld2_High, Schedule_data(Schedule_Number, 16), 16)
        Load_Schedule_Current(NumericUpDown_Weld2_Low, Schedule_data(Schedule_Number, 17), 17)
        Load_Schedule_NumericUpDown(NumericUpDown_Cool2_Time, Schedule_data(Schedule_Number, 18), 18)
        Load_Schedule_NumericUpDown(NumericUpDown_Hold_Time, Schedule_data(Schedule_Number, 19), 19)
        Load_Schedule_NumericUpDown(NumericUpDown_Off_Time, Schedule_data(Schedule_Number, 20), 20)
        Load_Schedule_NumericUpDown(NumericUpDown_Impulse, Schedule_data(Schedule_Number, 21), 21)

        ' CC takes the bit and PW its complement, so exactly one shows checked. Any of their
        ' handlers that fires writes back the same bit.
        RadioButton_Weld1_CC.Checked = (Schedule_data(Schedule_Number, 22) And &H1) <> 0
        RadioButton_Weld1_PW.Checked = (Schedule_data(Schedule_Number, 22) And &H1) = 0
        CheckBox_Current1_Monitor.Checked = (Schedule_data(Schedule_Number, 22) And &H2) <> 0
        RadioButton_Weld2_CC.Checked = (Schedule_data(Schedule_Number, 22) And &H4) <> 0
        RadioButton_Weld2_PW.Checked = (Schedule_data(Schedule_Number, 22) And &H4) = 0
        CheckBox_Current2_Monitor.Checked = (Schedule_data(Schedule_Number, 22) And &H8) <> 0
        ' This may raise the monitor handler before the pre-limit box is set below. That handler
        ' reads the pre-limit bit from the stored word, not the box, and the calls at the end
        ' settle the enabled states in any case.
        CheckBox_Force_Monitor.Checked = (Schedule_data(Schedule_Number, 22) And &H10) <> 0
        ' \ is integer division: &H40 \ 32 = 2. The result is always 0-3.
        ComboBox_Psense.SelectedIndex = (Schedule_data(Schedule_Number, 22) And &H60) \ 32
        CheckBox_PW1_Monitor.Checked = (Schedule_data(Schedule_Number, 22) And &H80) <> 0
        CheckBox_PW2_Monitor.Checked = (Schedule_data(Schedule_Number, 22) And &H100) <> 0
        CheckBox_Force_Pre_Limit.Checked = (Schedule_data(Schedule_Number, 22) And &H200) <> 0
        CheckBox_Current1_Pre_Limit.Checked = (Schedule_data(Schedule_Number, 22) And &H400) <> 0
        CheckBox_Current2_Pre_Limit.Checked = (Schedule_data(Schedule_Number, 22) And &H800) <> 0

        ' Cycle mode is loaded as a list index. An invalid word selects index 3.
        Load_Schedule_ComboBox(ComboBox_Cycle_Mode, Schedule_data(Schedule_Number, 23), 23)
        ' The PW limits in words 24-27 are shown unscaled.
        Load_Schedule_NumericUpDown(NumericUpDown_W1_PW_High, Schedule_data(Schedule_Number, 24), 24)
        Load_Schedule_NumericUpDown(NumericUpDown_W1_PW_Low, Schedule_data(Schedule_Number, 25), 25)
        Load_Schedule_NumericUpDown(NumericUpDown_W2_PW_High, Schedule_data(Schedule_Number, 26), 26)
        Load_Schedule_NumericUpDown(NumericUpDown_W2_PW_Low, Schedule_data(Schedule_Number, 27), 27)
        ' Showing a schedule's offset is no edit of it: the box is cleared meanwhile, so that the
        ' offset handler does not copy it over every other schedule.
        Offset_All = CheckBox_Current_Offset_All.Checked
        ' The box is cleared before the spinner is set, so any ValueChanged raised next stores
        ' only this row.
        CheckBox_Current_Offset_All.Checked = False
        Load_Schedule_Offset(NumericUpDown_Current_Offset, Schedule_data(Schedule_Number, 28), 28)
        ' The user's choice is restored after the offset spinner is set, so later edits still
        ' apply to all rows when the box was checked.
        CheckBox_Current_Offset_All.Checked = Offset_All
        ' The force pre-limit is loaded on the +100 scale, like the PV forces.
        Load_Schedule_Force(NumericUpDown_Force_Pre_Limit, Schedule_data(Schedule_Number, 29), 29)
        ' The contactor is shown from 1; its handler checks and stores it from 0.
        NumericUpDown_Contactor_Number.Value = Schedule_data(Schedule_Number, 30) + 1
        ' The current pre-limits in words 31 and 32 are shown in hundredths divided out, like the
        ' weld currents.
        Load_Schedule_Current(NumericUpDown_Current1_Pre_Limit, Schedule_data(Schedule_Number, 31), 31)
        Load_Schedule_Current(NumericUpDown_Current2_Pre_Limit, Schedule_data(Schedule_Number, 32), 32)

        ' A box whose state does not change raises no event, so the flag handlers run here to leave
        ' each input enabled as the stored flags say. The pre-limits go first: a monitor that is off
        ' then disables its pre-limit input whatever the pre-limit bit is.
        CheckBox_Force_Pre_Limit_CheckedChanged(Nothing, Nothing)
        ' Each handler is called with Nothing for sender and args, and none of these handlers
        ' reads either.
        CheckBox_Current1_Pre_Limit_CheckedChanged(Nothing, Nothing)
        CheckBox_Current2_Pre_Limit_CheckedChanged(Nothing, Nothing)
        ' The monitors run after the pre-limits, so a monitor that is off disables its pre-limit
        ' spinner last. The force monitor call also refreshes the IPS calibration group.
        CheckBox_Force_Monitor_CheckedChanged(Nothing, Nothing)
        CheckBox_Current1_Monitor_CheckedChanged(Nothing, Nothing)
        CheckBox_Current2_Monitor_CheckedChanged(Nothing, Nothing)
        ' The PW monitors have no pre-limit, so their place in the order only affects their own
        ' limit spinners.
        CheckBox_PW1_Monitor_CheckedChanged(Nothing, Nothing)
        CheckBox_PW2_Monitor_CheckedChanged(Nothing, Nothing)
        ' Only the CC handlers are called. They write bits &H1 and &H4 and enable heat or current
        ' exactly as the PW handlers would.
        RadioButton_Weld1_CC_CheckedChanged(Nothing, Nothing)
        RadioButton_Weld2_CC_CheckedChanged(Nothing, Nothing)
        ' The Psense handler rewrites bits 5-6 from the list index and sets the trigger spinner's
        ' enabled state.
        ComboBox_Psense_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    ' --------------------------------------------------------------------------------
    '	IPS calibration display
    ' --------------------------------------------------------------------------------
    Public Sub IPSC_Set_Display()
        ' The IPS calibration inputs are only for a schedule whose force monitor, bit &H10 of word
        ' 22, is on.
        GroupBox_IPS_Calibration.Enabled = (Schedule_data(Schedule_Number, 22) And &H10) <> 0
    End Sub

' --------------------------------------------------------------------------------------------------------------------------------------------------
' *** Input Event ***
' --------------------------------------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Event_Data layout, for schedules 0-99: events 0-3 of four words each, word Event * 4 the
    ''' interval, + 1 the state, + 2 the channel and + 3 the delay.
    ''' </summary>
    Friend Event_Data(99, 15) As Integer
    ''' <summary>
    ''' (min, max) for positions 0 interval, 1 state, 2 channel and 3 delay.
    ''' </summary>
    Friend Evt_Max_Min() As Integer = {0, 7, 0, 1, 0, 3, 0, 99}
    ''' <summary>
    ''' True when Input_Data lies outside the (min, max) pair of Event_Position in Evt_Max_Min.
    ''' </summary>
    Public Function Check_Event_Invalid(ByVal Input_Data As Integer, ByVal Event_Position As Integer) As Boolean
        ' Event_Position is 0-3, not the word index. For example, an interval of 8 checks 8 > 7
        ' and gives True.
        Return Input_Data < Evt_Max_Min(Event_Position * 2) Or Input_Data > Evt_Max_Min(Event_Position * 2 + 1)
    End Function

    ''' <summary>
    ''' An invalid event word shows its maximum in red; for a delay that is 99. The resulting
    ''' ValueChanged stores that maximum back through the event save handler, as on the schedule
    ''' page.
    ''' </summary>
    Public Sub Load_Event_NumericUpDown(ByRef Event_Object As Object, Input_Data As Integer, Event_Position As Integer)
        If Check_Event_Invalid(Input_Data, Event_Position) = False Then
            Event_Object.Value = Input_Data
            Event_Object.ForeColor = Color.Black
        Else
            Event_Object.Value = Evt_Max_Min(Event_Position * 2 + 1)
            Event_Object.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' A valid value is stored and shown in black. An invalid one leaves the word and marks the
    ''' control red.
    ''' </summary>
    Public Sub Save_Event_NumericUpDown(ByRef Event_Object As Object, ByRef Input_Data As Integer, Event_Position As Integer)
        ' Limit for Event 
        If Check_Event_Invalid(Event_Object.Value, Event_Position) = False Then
            Input_Data = Event_Object.Value
            Event_Object.ForeColor = Color.Black
        Else
            Event_Object.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' An invalid word selects the top index for its position: 7 for an interval, 1 for a state, 3
    ''' for a channel.
    ''' </summary>
    Public Sub Load_Event_ComboBox(ByRef Event_Object As Object, Input_Data As Integer, Event_Position As Integer)
        If Check_Event_Invalid(Input_Data, Event_Position) = False Then
            Event_Object.SelectedIndex = Input_Data
            Event_Object.ForeColor = Color.Black
        Else
            Event_Object.SelectedIndex = Evt_Max_Min(Event_Position * 2 + 1)
            Event_Object.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' A cleared selection (-1) fails the 0 minimum and leaves the word unchanged.
    ''' </summary>
    Public Sub Save_Event_ComboBox(ByRef Event_Object As Object, ByRef Input_Data As Integer, Event_Position As Integer)
        If Check_Event_Invalid(Event_Object.SelectedIndex, Event_Position) = False Then
            Input_Data = Event_Object.SelectedIndex
            Event_Object.ForeColor = Color.Black
        Else
            Event_Object.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Shows the events of the schedule in NumericUpDown_Event_Schedule.
    ''' </summary>
    Public Sub Load_Event_Page()
        ' Event 0 uses words 0-3. The third argument is the word index Mod 4, which picks that
        ' word's range in Evt_Max_Min.
        Load_Event_ComboBox(ComboBox_Event_Interval0, Event_Data(NumericUpDown_Event_Schedule.Value, 0), 0)
        Load_Event_ComboBox(ComboBox_Event_State0, Event_Data(NumericUpDown_Event_Schedule.Value, 1), 1)
        Load_Event_ComboBox(ComboBox_Event_Channel0, Event_Data(NumericUpDown_Event_Schedule.Value, 2), 2)
        Load_Event_NumericUpDown(NumericUpDown_Event_Delay0, Event_Data(NumericUpDown_Event_Schedule.Value, 3), 3)
        ' Event 1 starts at word 4 but passes positions 0-3 again, so each event's four words
        ' share the same limits.
        Load_Event_ComboBox(ComboBox_Event_Interval1, Event_Data(NumericUpDown_Event_Schedule.Value, 4), 0)
        Load_Event_ComboBox(ComboBox_Event_State1, Event_Data(NumericUpDown_Event_Schedule.Value, 5), 1)
        Load_Event_ComboBox(ComboBox_Event_Channel1, Event_Data(NumericUpDown_Event_Schedule.Value, 6), 2)
        Load_Event_NumericUpDown(NumericUpDown_Event_Delay1, Event_Data(NumericUpDown_Event_Schedule.Value, 7), 3)
        ' Event 2 is words 8-11: for example, word 9 is a state, checked against 0-1.
        Load_Event_ComboBox(ComboBox_Event_Interval2, Event_Data(NumericUpDown_Event_Schedule.Value, 8), 0)
        Load_Event_ComboBox(ComboBox_Event_State2, Event_Data(NumericUpDown_Event_Schedule.Value, 9), 1)
        Load_Event_ComboBox(ComboBox_Event_Channel2, Event_Data(NumericUpDown_Event_Schedule.Value, 10), 2)
        Load_Event_NumericUpDown(NumericUpDown_Event_Delay2, Event_Data(NumericUpDown_Event_Schedule.Value, 11), 3)
        ' Event 3 is words 12-15, the last four columns of Event_Data.
        Load_Event_ComboBox(ComboBox_Event_Interval3, Event_Data(NumericUpDown_Event_Schedule.Value, 12), 0)
        Load_Event_ComboBox(ComboBox_Event_State3, Event_Data(NumericUpDown_Event_Schedule.Value, 13), 1)
        Load_Event_ComboBox(ComboBox_Event_Channel3, Event_Data(NumericUpDown_Event_Schedule.Value, 14), 2)
        Load_Event_NumericUpDown(NumericUpDown_Event_Delay3, Event_Data(NumericUpDown_Event_Schedule.Value, 15), 3)
    End Sub

    ''' <summary>
    ''' The event page has its own schedule spinner, separate from Schedule_Number. The save
    ''' handlers raised by the reload read this spinner's new value, so they write into the row
    ''' being shown.
    ''' </summary>
    Private Sub NumericUpDown_Event_Schedule_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Event_Schedule.ValueChanged
        Load_Event_Page()
    End Sub

    Private Sub ComboBox_Event_Interval0_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Event_Interval0.SelectedIndexChanged
        ' Event 0's interval is word 0, checked against 0-7.
        Save_Event_ComboBox(ComboBox_Event_Interval0, Event_Data(NumericUpDown_Event_Schedule.Value, 0), 0)
    End Sub

    Private Sub ComboBox_Event_State0_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Event_State0.SelectedIndexChanged
        ' Event 0's state is word 1, range 0-1.
        Save_Event_ComboBox(ComboBox_Event_State0, Event_Data(NumericUpDown_Event_Schedule.Value, 1), 1)
    End Sub

    Private Sub ComboBox_Event_Channel0_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Event_Channel0.SelectedIndexChanged
        ' Event 0's channel is word 2, range 0-3.
        Save_Event_ComboBox(ComboBox_Event_Channel0, Event_Data(NumericUpDown_Event_Schedule.Value, 2), 2)
    End Sub

    Private Sub NumericUpDown_Event_Delay0_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Event_Delay0.ValueChanged
        ' Event 0's delay is word 3, range 0-99.
        Save_Event_NumericUpDown(NumericUpDown_Event_Delay0, Event_Data(NumericUpDown_Event_Schedule.Value, 3), 3)
    End Sub

    Private Sub ComboBox_Event_Interval1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Event_Interval1.SelectedIndexChanged
        ' Event 1's interval is word 4, still checked with position 0 (0-7).
        Save_Event_ComboBox(ComboBox_Event_Interval1, Event_Data(NumericUpDown_Event_Schedule.Value, 4), 0)
    End Sub

    Private Sub ComboBox_Event_State1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Event_State1.SelectedIndexChanged
        Save_Event_ComboBox(ComboBox_Event_State1, Event_Data(NumericUpDown_Event_Schedule.Value, 5), 1)
    End Sub

    Private Sub ComboBox_Event_Channel1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Event_Channel1.SelectedIndexChanged
        Save_Event_ComboBox(ComboBox_Event_Channel1, Event_Data(NumericUpDown_Event_Schedule.Value, 6), 2)
    End Sub

    Private Sub NumericUpDown_Event_Delay1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Event_Delay1.ValueChanged
        ' Event 1's delay is word 7 and uses position 3, range 0-99.
        Save_Event_NumericUpDown(NumericUpDown_Event_Delay1, Event_Data(NumericUpDown_Event_Schedule.Value, 7), 3)
    End Sub

    Private Sub ComboBox_Event_Interval2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Event_Interval2.SelectedIndexChanged
        Save_Event_ComboBox(ComboBox_Event_Interval2, Event_Data(NumericUpDown_Event_Schedule.Value, 8), 0)
    End Sub

    Private Sub ComboBox_Event_State2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Event_State2.SelectedIndexChanged
        Save_Event_ComboBox(ComboBox_Event_State2, Event_Data(NumericUpDown_Event_Schedule.Value, 9), 1)
    End Sub

    Private Sub ComboBox_Event_Channel2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Event_Channel2.SelectedIndexChanged
        ' Event 2's channel is word 10, position 2, range 0-3.
        Save_Event_ComboBox(ComboBox_Event_Channel2, Event_Data(NumericUpDown_Event_Schedule.Value, 10), 2)
    End Sub

    Private Sub NumericUpDown_Event_Delay2_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Event_Delay2.ValueChanged
        Save_Event_NumericUpDown(NumericUpDown_Event_Delay2, Event_Data(NumericUpDown_Event_Schedule.Value, 11), 3)
    End Sub

    Private Sub ComboBox_Event_Interval3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Event_Interval3.SelectedIndexChanged
        Save_Event_ComboBox(ComboBox_Event_Interval3, Event_Data(NumericUpDown_Event_Schedule.Value, 12), 0)
    End Sub

    Private Sub ComboBox_Event_State3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Event_State3.SelectedIndexChanged
        Save_Event_ComboBox(ComboBox_Event_State3, Event_Data(NumericUpDown_Event_Schedule.Value, 13), 1)
    End Sub

    Private Sub ComboBox_Event_Channel3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Event_Channel3.SelectedIndexChanged
        Save_Event_ComboBox(ComboBox_Event_Channel3, Event_Data(NumericUpDown_Event_Schedule.Value, 14), 2)
    End Sub

    Private Sub NumericUpDown_Event_Delay3_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Event_Delay3.ValueChanged
        ' Event 3's delay is word 15, the last column of Event_Data, checked with position 3.
        Save_Event_NumericUpDown(NumericUpDown_Event_Delay3, Event_Data(NumericUpDown_Event_Schedule.Value, 15), 3)
    End Sub
End Class
