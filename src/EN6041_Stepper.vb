Option Strict Off
Option Explicit On
Partial Public Class EN6041
    Inherits System.Windows.Forms.Form
#Region "Stepper"
    ''' <summary>
    ''' Interface_Object is late-bound under Option Strict Off, so a control without Value or
    ''' ForeColor fails only at run time.
    ''' </summary>
    Public Sub Load_Stepper_NumericUpDown(ByRef Interface_Object As Object, ByVal Input_Data As Integer, ByVal Data_Position As Integer)
        ' A False result from Check_Stepper_Invalid means the value is accepted.
        If Check_Stepper_Invalid(Input_Data, Data_Position) = False Then
            ' Assigning Value raises the control's ValueChanged event when the value changes, so
            ' any attached handler saves it back before the colour below is set.
            Interface_Object.Value = Input_Data
            ' Black clears a red mark left by an earlier rejected load or entry in the same box.
            Interface_Object.ForeColor = Color.Black
        Else
            ' Entry Data_Position * 2 + 1 of Stp_Max_Min is taken as the maximum, e.g. position 3
            ' reads entry 7. The control's range must include it, or setting Value throws.
            Interface_Object.Value = Stp_Max_Min(Data_Position * 2 + 1) 'maxim
            ' The colour is set after Value so that a save run from ValueChanged, which may set
            ' black, cannot hide the red mark.
            Interface_Object.ForeColor = Color.Red
        End If
    End Sub
    ''' <summary>
    ''' Input_Data is ByRef, so passing a Stepper_Data element writes straight into the array.
    ''' </summary>
    Public Sub Save_Stepper_NumericUpDown(ByRef Interface_Object As Object, ByRef Input_Data As Integer, ByVal Data_Position As Integer)
        ' Called from each numeric handler with the array element itself. Value, a Decimal, is
        ' converted to Integer at run time for the check, so 10000 in a count box fails position
        ' 0's max of 9999.
        If Check_Stepper_Invalid(Interface_Object.Value, Data_Position) = False Then
            ' The value is converted the same way for the store, so the array holds a whole
            ' number.
            Input_Data = Interface_Object.Value
            ' Black after an accepted entry clears a red mark from an earlier rejection in the
            ' same box.
            Interface_Object.ForeColor = Color.Black
        Else
            ' A rejected value leaves Input_Data unchanged. Only the red colour shows the
            ' rejection.
            Interface_Object.ForeColor = Color.Red
        End If
    End Sub
    ''' <summary>
    ''' Position 3 allows stored 100 to 1099, so the box shows 0 to 999. A stored 0 is below that
    ''' range and would load as the max in red, so the form's Load handler starts Stepper_Data 30 to
    ''' 39 at 100.
    ''' </summary>
    Public Sub Load_Stepper_Force_NumericUpDown(ByRef Interface_Object As Object, ByVal Input_Data As Integer, ByVal Data_Position As Integer)
        If Check_Stepper_Invalid(Input_Data, Data_Position) = False Then
            ' Force is stored 100 higher than it is shown, e.g. stored 150 shows 50.
            Interface_Object.Value = Input_Data - 100
            ' A valid force shows in black, e.g. stored 100 shows 0.
            Interface_Object.ForeColor = Color.Black
        Else
            ' The top of position 3, 1099, shows as 999.
            Interface_Object.Value = Stp_Max_Min(Data_Position * 2 + 1) - 100 'maxim
            ' If Value changed, the handler has already stored 1099 over the out-of-range word.
            ' Red marks that it was replaced.
            Interface_Object.ForeColor = Color.Red
        End If
    End Sub
    ''' <summary>
    ''' Reverses Load_Stepper_Force_NumericUpDown by adding back the same 100 it took off.
    ''' </summary>
    Public Sub Save_Stepper_Force_NumericUpDown(ByRef Interface_Object As Object, ByRef Input_Data As Integer, ByVal Data_Position As Integer)
        ' The check runs on the stored scale, so the 100 is added back first. Entering 20 checks
        ' and stores 120.
        If Check_Stepper_Invalid(Interface_Object.Value + 100, Data_Position) = False Then
            Input_Data = Interface_Object.Value + 100
            Interface_Object.ForeColor = Color.Black
        Else
            ' Entering 1000 checks as 1100, which is above 1099, so the old word stays.
            Interface_Object.ForeColor = Color.Red
        End If
    End Sub
    ''' <summary>
    ''' Used only for the control mode at position 4. Its range is 0 to 2, so the list needs at
    ''' least three items.
    ''' </summary>
    Public Sub Load_Stepper_ComboBox(ByRef Interface_Object As Object, ByVal Input_Data As Integer, ByVal Data_Position As Integer)
        If Check_Stepper_Invalid(Input_Data, Data_Position) = False Then
            ' The stored value is used as the list position, so it must be below the item count or
            ' setting SelectedIndex throws.
            Interface_Object.SelectedIndex = Input_Data
            ' Black clears the red left by an earlier out-of-range mode.
            Interface_Object.ForeColor = Color.Black
        Else
            ' An out-of-range mode selects index 2, the top of position 4.
            Interface_Object.SelectedIndex = Stp_Max_Min(Data_Position * 2 + 1) 'maxim
            ' If the index changed, the handler has already stored 2 in Stepper_Data(40). Red
            ' marks that the old word was replaced.
            Interface_Object.ForeColor = Color.Red
        End If
    End Sub
    Public Sub Save_Stepper_ComboBox(ByRef Interface_Object As Object, ByRef Input_Data As Integer, ByVal Data_Position As Integer)
        ' SelectedIndex is -1 when nothing is selected, and that -1 goes to the check like any
        ' other value.
        If Check_Stepper_Invalid(Interface_Object.SelectedIndex, Data_Position) = False Then
            ' The index itself is stored, 0 to 2.
            Input_Data = Interface_Object.SelectedIndex
            Interface_Object.ForeColor = Color.Black
        Else
            ' -1 is below position 4's minimum of 0, so clearing the list keeps Stepper_Data(40)
            ' as it was.
            Interface_Object.ForeColor = Color.Red
        End If
    End Sub
    ''' <summary>
    ''' Position 2 allows 0 to 5000 hundredths, so the box shows 0 to 50.
    ''' </summary>
    Public Sub Load_Stepper_Current(ByRef Interface_Object As Object, ByVal Input_Data As Integer, ByVal Data_Position As Integer)
        If Check_Stepper_Invalid(Input_Data, Data_Position) = False Then
            ' Current is stored in hundredths, e.g. stored 125 shows 1.25.
            Interface_Object.Value = Input_Data / 100
            ' A valid current shows in black, e.g. stored 0 shows 0.
            Interface_Object.ForeColor = Color.Black
        Else
            ' An out-of-range current shows 5000 / 100 = 50.
            Interface_Object.Value = Stp_Max_Min(Data_Position * 2 + 1) / 100 'maxim
            ' If Value changed, the handler has stored 5000 over the out-of-range word, and red
            ' marks the replacement.
            Interface_Object.ForeColor = Color.Red
        End If
    End Sub
    ''' <summary>
    ''' Reverses Load_Stepper_Current: the shown amps times 100 go to the check and, if they fall
    ''' within 0 to 5000, to the array.
    ''' </summary>
    Public Sub Save_Stepper_Current(ByRef Interface_Object As Object, ByRef Input_Data As Integer, ByVal Data_Position As Integer)
        ' Value is a Decimal. Times 100 it is converted implicitly to Integer under Option Strict
        ' Off, so any digits past the second decimal are rounded away.
        If Check_Stepper_Invalid(Interface_Object.Value * 100, Data_Position) = False Then
            ' The product is worked out again for the store, so 12.5 entered checks and stores
            ' 1250.
            Input_Data = Interface_Object.Value * 100
            Interface_Object.ForeColor = Color.Black
        Else
            ' A current above 50 is rejected, e.g. 50.01 gives 5001.
            Interface_Object.ForeColor = Color.Red
        End If
    End Sub
    ''' <summary>
    ''' Stepper_Data layout: 0-9 counts, 10-19 heat, 20-29 current and 30-39 force, each group
    ''' checked against its own Data_Position 0 to 3. Entry 40 is the control mode, 41 the done
    ''' count and 42 the prewarm count, checked as position 6.
    ''' </summary>
    Public Sub Load_Stepper_Page()
        ' Each Value set that changes a box raises its handler, which saves the value and
        ' refreshes the table, so one load can refresh it up to 42 times. The refresh reads only
        ' Stepper_Data, so the order of the loads does not change the final enabling.
        Load_Stepper_NumericUpDown(NumericUpDown_Stepper_Count0, Stepper_Data(0), 0)
        Load_Stepper_NumericUpDown(NumericUpDown_Stepper_Count1, Stepper_Data(1), 0)
        Load_Stepper_NumericUpDown(NumericUpDown_Stepper_Count2, Stepper_Data(2), 0)
        Load_Stepper_NumericUpDown(NumericUpDown_Stepper_Count3, Stepper_Data(3), 0)
        Load_Stepper_NumericUpDown(NumericUpDown_Stepper_Count4, Stepper_Data(4), 0)
        Load_Stepper_NumericUpDown(NumericUpDown_Stepper_Count5, Stepper_Data(5), 0)
        Load_Stepper_NumericUpDown(NumericUpDown_Stepper_Count6, Stepper_Data(6), 0)
        Load_Stepper_NumericUpDown(NumericUpDown_Stepper_Count7, Stepper_Data(7), 0)
        Load_Stepper_NumericUpDown(NumericUpDown_Stepper_Count8, Stepper_Data(8), 0)
        Load_Stepper_NumericUpDown(NumericUpDown_Stepper_Count9, Stepper_Data(9), 0)

        ' Heat, position 1, allows 0 to 99.
        Load_Stepper_NumericUpDown(NumericUpDown_Stepper_Heat0, Stepper_Data(10), 1)
        Load_Stepper_NumericUpDown(NumericUpDown_Stepper_Heat1, Stepper_Data(11), 1)
        Load_Stepper_NumericUpDown(NumericUpDown_Stepper_Heat2, Stepper_Data(12), 1)
        Load_Stepper_NumericUpDown(NumericUpDown_Stepper_Heat3, Stepper_Data(13), 1)
        Load_Stepper_NumericUpDown(NumericUpDown_Stepper_Heat4, Stepper_Data(14), 1)
        Load_Stepper_NumericUpDown(NumericUpDown_Stepper_Heat5, Stepper_Data(15), 1)
        Load_Stepper_NumericUpDown(NumericUpDown_Stepper_Heat6, Stepper_Data(16), 1)
        Load_Stepper_NumericUpDown(NumericUpDown_Stepper_Heat7, Stepper_Data(17), 1)
        Load_Stepper_NumericUpDown(NumericUpDown_Stepper_Heat8, Stepper_Data(18), 1)
        Load_Stepper_NumericUpDown(NumericUpDown_Stepper_Heat9, Stepper_Data(19), 1)

        ' Current, position 2, passes the stored hundredths.
        Load_Stepper_Current(NumericUpDown_Stepper_Current0, Stepper_Data(20), 2)
        Load_Stepper_Current(NumericUpDown_Stepper_Current1, Stepper_Data(21), 2)
        Load_Stepper_Current(NumericUpDown_Stepper_Current2, Stepper_Data(22), 2)
        Load_Stepper_Current(NumericUpDown_Stepper_Current3, Stepper_Data(23), 2)
        Load_Stepper_Current(NumericUpDown_Stepper_Current4, Stepper_Data(24), 2)
        Load_Stepper_Current(NumericUpDown_Stepper_Current5, Stepper_Data(25), 2)
        Load_Stepper_Current(NumericUpDown_Stepper_Current6, Stepper_Data(26), 2)
        Load_Stepper_Current(NumericUpDown_Stepper_Current7, Stepper_Data(27), 2)
        Load_Stepper_Current(NumericUpDown_Stepper_Current8, Stepper_Data(28), 2)
        Load_Stepper_Current(NumericUpDown_Stepper_Current9, Stepper_Data(29), 2)

        ' Forces, position 3, take the stored value, which is 100 above the shown one.
        Load_Stepper_Force_NumericUpDown(NumericUpDown_Stepper_Force0, Stepper_Data(30), 3)
        Load_Stepper_Force_NumericUpDown(NumericUpDown_Stepper_Force1, Stepper_Data(31), 3)
        Load_Stepper_Force_NumericUpDown(NumericUpDown_Stepper_Force2, Stepper_Data(32), 3)
        Load_Stepper_Force_NumericUpDown(NumericUpDown_Stepper_Force3, Stepper_Data(33), 3)
        Load_Stepper_Force_NumericUpDown(NumericUpDown_Stepper_Force4, Stepper_Data(34), 3)
        Load_Stepper_Force_NumericUpDown(NumericUpDown_Stepper_Force5, Stepper_Data(35), 3)
        Load_Stepper_Force_NumericUpDown(NumericUpDown_Stepper_Force6, Stepper_Data(36), 3)
        Load_Stepper_Force_NumericUpDown(NumericUpDown_Stepper_Force7, Stepper_Data(37), 3)
        Load_Stepper_Force_NumericUpDown(NumericUpDown_Stepper_Force8, Stepper_Data(38), 3)
        Load_Stepper_Force_NumericUpDown(NumericUpDown_Stepper_Force9, Stepper_Data(39), 3)

        ' Control mode stores the list index as its word.
        Load_Stepper_ComboBox(ComboBox_Stepper_Control, Stepper_Data(40), 4)

        ' The done count is only displayed, with no range check and no red mark.
        TextBox_Stepper_Count_Done.Text = Stepper_Data(41).ToString
        ' Position 6 allows 0 to 99.
        Load_Stepper_NumericUpDown(NumericUpDown_Stepper_Prewarm_Count, Stepper_Data(42), 6) 'prewarm
    End Sub
    ''' <summary>
    ''' Each handler saves first and then calls Refresh_Stepper_Array, which runs whether or not the
    ''' entry was accepted.
    ''' </summary>
    Private Sub NumericUpDown_Stepper_Count0_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Count0.ValueChanged
        ' Element index and position follow the layout: Count3 saves Stepper_Data(3) at position
        ' 0, Heat3 saves 13 at 1, Current3 saves 23 at 2 and Force3 saves 33 at 3.
        Save_Stepper_NumericUpDown(NumericUpDown_Stepper_Count0, Stepper_Data(0), 0)
        ' A count change can open or close the steps after it, so the table is refreshed from the
        ' new data.
        Refresh_Stepper_Array()
    End Sub
    Private Sub NumericUpDown_Stepper_Count1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Count1.ValueChanged
        Save_Stepper_NumericUpDown(NumericUpDown_Stepper_Count1, Stepper_Data(1), 0)
        Refresh_Stepper_Array()
    End Sub
    Private Sub NumericUpDown_Stepper_Count2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Count2.ValueChanged
        Save_Stepper_NumericUpDown(NumericUpDown_Stepper_Count2, Stepper_Data(2), 0)
        Refresh_Stepper_Array()
    End Sub
    Private Sub NumericUpDown_Stepper_Count3_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Count3.ValueChanged
        Save_Stepper_NumericUpDown(NumericUpDown_Stepper_Count3, Stepper_Data(3), 0)
        Refresh_Stepper_Array()
    End Sub
    Private Sub NumericUpDown_Stepper_Count4_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Count4.ValueChanged
        Save_Stepper_NumericUpDown(NumericUpDown_Stepper_Count4, Stepper_Data(4), 0)
        Refresh_Stepper_Array()
    End Sub
    Private Sub NumericUpDown_Stepper_Count5_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Count5.ValueChanged
        Save_Stepper_NumericUpDown(NumericUpDown_Stepper_Count5, Stepper_Data(5), 0)
        Refresh_Stepper_Array()
    End Sub
    Private Sub NumericUpDown_Stepper_Count6_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Count6.ValueChanged
        Save_Stepper_NumericUpDown(NumericUpDown_Stepper_Count6, Stepper_Data(6), 0)
        Refresh_Stepper_Array()
    End Sub
    Private Sub NumericUpDown_Stepper_Count7_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Count7.ValueChanged
        Save_Stepper_NumericUpDown(NumericUpDown_Stepper_Count7, Stepper_Data(7), 0)
        Refresh_Stepper_Array()
    End Sub
    Private Sub NumericUpDown_Stepper_Count8_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Count8.ValueChanged
        Save_Stepper_NumericUpDown(NumericUpDown_Stepper_Count8, Stepper_Data(8), 0)
        Refresh_Stepper_Array()
    End Sub
    ''' <summary>
    ''' Count9 is read by Refresh_Stepper_Array but decides no step, because no step follows it.
    ''' </summary>
    Private Sub NumericUpDown_Stepper_Count9_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Count9.ValueChanged
        Save_Stepper_NumericUpDown(NumericUpDown_Stepper_Count9, Stepper_Data(9), 0)
        Refresh_Stepper_Array()
    End Sub
    ''' <summary>
    ''' Refresh_Stepper_Array reads only elements 0 to 9. After a heat, current or force save it
    ''' reapplies the enabling the counts already give.
    ''' </summary>
    Private Sub NumericUpDown_Stepper_Heat0_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Heat0.ValueChanged
        Save_Stepper_NumericUpDown(NumericUpDown_Stepper_Heat0, Stepper_Data(10), 1)
        Refresh_Stepper_Array()
    End Sub
    Private Sub NumericUpDown_Stepper_Heat1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Heat1.ValueChanged
        Save_Stepper_NumericUpDown(NumericUpDown_Stepper_Heat1, Stepper_Data(11), 1)
        Refresh_Stepper_Array()
    End Sub
    Private Sub NumericUpDown_Stepper_Heat2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Heat2.ValueChanged
        Save_Stepper_NumericUpDown(NumericUpDown_Stepper_Heat2, Stepper_Data(12), 1)
        Refresh_Stepper_Array()
    End Sub
    Private Sub NumericUpDown_Stepper_Heat3_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Heat3.ValueChanged
        Save_Stepper_NumericUpDown(NumericUpDown_Stepper_Heat3, Stepper_Data(13), 1)
        Refresh_Stepper_Array()
    End Sub
    Private Sub NumericUpDown_Stepper_Heat4_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Heat4.ValueChanged
        Save_Stepper_NumericUpDown(NumericUpDown_Stepper_Heat4, Stepper_Data(14), 1)
        Refresh_Stepper_Array()
    End Sub
    Private Sub NumericUpDown_Stepper_Heat5_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Heat5.ValueChanged
        Save_Stepper_NumericUpDown(NumericUpDown_Stepper_Heat5, Stepper_Data(15), 1)
        Refresh_Stepper_Array()
    End Sub
    Private Sub NumericUpDown_Stepper_Heat6_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Heat6.ValueChanged
        Save_Stepper_NumericUpDown(NumericUpDown_Stepper_Heat6, Stepper_Data(16), 1)
        Refresh_Stepper_Array()
    End Sub
    Private Sub NumericUpDown_Stepper_Heat7_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Heat7.ValueChanged
        Save_Stepper_NumericUpDown(NumericUpDown_Stepper_Heat7, Stepper_Data(17), 1)
        Refresh_Stepper_Array()
    End Sub
    Private Sub NumericUpDown_Stepper_Heat8_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Heat8.ValueChanged
        Save_Stepper_NumericUpDown(NumericUpDown_Stepper_Heat8, Stepper_Data(18), 1)
        Refresh_Stepper_Array()
    End Sub
    Private Sub NumericUpDown_Stepper_Heat9_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Heat9.ValueChanged
        Save_Stepper_NumericUpDown(NumericUpDown_Stepper_Heat9, Stepper_Data(19), 1)
        Refresh_Stepper_Array()
    End Sub
    ''' <summary>
    ''' Current handlers store hundredths through Save_Stepper_Current.
    ''' </summary>
    Private Sub NumericUpDown_Stepper_Current0_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Current0.ValueChanged
        Save_Stepper_Current(NumericUpDown_Stepper_Current0, Stepper_Data(20), 2)
        Refresh_Stepper_Array()
    End Sub
    Private Sub NumericUpDown_Stepper_Current1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Current1.ValueChanged
        Save_Stepper_Current(NumericUpDown_Stepper_Current1, Stepper_Data(21), 2)
        Refresh_Stepper_Array()
    End Sub
    Private Sub NumericUpDown_Stepper_Current2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Current2.ValueChanged
        Save_Stepper_Current(NumericUpDown_Stepper_Current2, Stepper_Data(22), 2)
        Refresh_Stepper_Array()
    End Sub
    Private Sub NumericUpDown_Stepper_Current3_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Current3.ValueChanged
        Save_Stepper_Current(NumericUpDown_Stepper_Current3, Stepper_Data(23), 2)
        Refresh_Stepper_Array()
    End Sub
    Private Sub NumericUpDown_Stepper_Current4_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Current4.ValueChanged
        Save_Stepper_Current(NumericUpDown_Stepper_Current4, Stepper_Data(24), 2)
        Refresh_Stepper_Array()
    End Sub
    Private Sub NumericUpDown_Stepper_Current5_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Current5.ValueChanged
        Save_Stepper_Current(NumericUpDown_Stepper_Current5, Stepper_Data(25), 2)
        Refresh_Stepper_Array()
    End Sub
    Private Sub NumericUpDown_Stepper_Current6_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Current6.ValueChanged
        Save_Stepper_Current(NumericUpDown_Stepper_Current6, Stepper_Data(26), 2)
        Refresh_Stepper_Array()
    End Sub
    Private Sub NumericUpDown_Stepper_Current7_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Current7.ValueChanged
        Save_Stepper_Current(NumericUpDown_Stepper_Current7, Stepper_Data(27), 2)
        Refresh_Stepper_Array()
    End Sub
    Private Sub NumericUpDown_Stepper_Current8_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Current8.ValueChanged
        Save_Stepper_Current(NumericUpDown_Stepper_Current8, Stepper_Data(28), 2)
        Refresh_Stepper_Array()
    End Sub
    Private Sub NumericUpDown_Stepper_Current9_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Current9.ValueChanged
        Save_Stepper_Current(NumericUpDown_Stepper_Current9, Stepper_Data(29), 2)
        Refresh_Stepper_Array()
    End Sub
    ''' <summary>
    ''' Force handlers store the shown force plus 100.
    ''' </summary>
    Private Sub NumericUpDown_Stepper_Force0_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Force0.ValueChanged
        Save_Stepper_Force_NumericUpDown(NumericUpDown_Stepper_Force0, Stepper_Data(30), 3)
        Refresh_Stepper_Array()
    End Sub
    Private Sub NumericUpDown_Stepper_Force1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Force1.ValueChanged
        Save_Stepper_Force_NumericUpDown(NumericUpDown_Stepper_Force1, Stepper_Data(31), 3)
        Refresh_Stepper_Array()
    End Sub
    Private Sub NumericUpDown_Stepper_Force2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Force2.ValueChanged
        Save_Stepper_Force_NumericUpDown(NumericUpDown_Stepper_Force2, Stepper_Data(32), 3)
        Refresh_Stepper_Array()
    End Sub
    Private Sub NumericUpDown_Stepper_Force3_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Force3.ValueChanged
        Save_Stepper_Force_NumericUpDown(NumericUpDown_Stepper_Force3, Stepper_Data(33), 3)
        Refresh_Stepper_Array()
    End Sub
    Private Sub NumericUpDown_Stepper_Force4_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Force4.ValueChanged
        Save_Stepper_Force_NumericUpDown(NumericUpDown_Stepper_Force4, Stepper_Data(34), 3)
        Refresh_Stepper_Array()
    End Sub
    Private Sub NumericUpDown_Stepper_Force5_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Force5.ValueChanged
        Save_Stepper_Force_NumericUpDown(NumericUpDown_Stepper_Force5, Stepper_Data(35), 3)
        Refresh_Stepper_Array()
    End Sub
    Private Sub NumericUpDown_Stepper_Force6_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Force6.ValueChanged
        Save_Stepper_Force_NumericUpDown(NumericUpDown_Stepper_Force6, Stepper_Data(36), 3)
        Refresh_Stepper_Array()
    End Sub
    Private Sub NumericUpDown_Stepper_Force7_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Force7.ValueChanged
        Save_Stepper_Force_NumericUpDown(NumericUpDown_Stepper_Force7, Stepper_Data(37), 3)
        Refresh_Stepper_Array()
    End Sub
    Private Sub NumericUpDown_Stepper_Force8_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Force8.ValueChanged
        Save_Stepper_Force_NumericUpDown(NumericUpDown_Stepper_Force8, Stepper_Data(38), 3)
        Refresh_Stepper_Array()
    End Sub
    ''' <summary>
    ''' Force9, element 39, is the last cell of the four-column table.
    ''' </summary>
    Private Sub NumericUpDown_Stepper_Force9_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Force9.ValueChanged
        Save_Stepper_Force_NumericUpDown(NumericUpDown_Stepper_Force9, Stepper_Data(39), 3)
        Refresh_Stepper_Array()
    End Sub
    ''' <summary>
    ''' The refresh here also leaves the enabling as the counts give it.
    ''' </summary>
    Private Sub ComboBox_Stepper_Control_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox_Stepper_Control.SelectedIndexChanged
        Save_Stepper_ComboBox(ComboBox_Stepper_Control, Stepper_Data(40), 4)
        Refresh_Stepper_Array()
    End Sub
    ''' <summary>
    ''' Element 42 is checked as position 6. Element 41, the done count, has no input and no
    ''' handler.
    ''' </summary>
    Private Sub NumericUpDown_Stepper_Prewarm_Count_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Stepper_Prewarm_Count.ValueChanged
        Save_Stepper_NumericUpDown(NumericUpDown_Stepper_Prewarm_Count, Stepper_Data(42), 6)
        Refresh_Stepper_Array()
    End Sub
    ''' <summary>
    ''' Stepper_Data layout as Load_Stepper_Page gives it: 0-9 counts, 10-19 heat, 20-29 current
    ''' (in hundredths), 30-39 force (100 above what is shown), 40 control mode, 41 done count and
    ''' 42 prewarm count.
    ''' </summary>
    Friend Stepper_Data(42) As Integer
    ''' <summary>
    ''' (min, max) for positions 0 count, 1 heat, 2 current, 3 force, 4 control mode, 5 unused and
    ''' 6 prewarm count, on the stored scale.
    ''' </summary>
    Friend Stp_Max_Min() As Integer = {0, 9999, 0, 99, 0, 5000, 100, 1099, 0, 2, 0, 0, 0, 99}
    ''' <summary>
    ''' True when Input_Data lies outside the (min, max) pair of Data_Position in Stp_Max_Min.
    ''' </summary>
    Public Function Check_Stepper_Invalid(ByVal Input_Data As Integer, ByVal Data_Position As Integer) As Boolean
        ' Or evaluates both comparisons, and Data_Position must be 0 to 6 because the table has 14
        ' entries. Position 3 compares with entries 6 and 7, which are 100 and 1099.
        Return Input_Data < Stp_Max_Min(Data_Position * 2) Or Input_Data > Stp_Max_Min(Data_Position * 2 + 1)
    End Function
    ''' <summary>
    ''' The table's steps follow Stepper_Data: a step is in use while every step before it has a
    ''' count above 0. The count, heat, current and force inputs of a step in use are enabled, those
    ''' of the other steps disabled.
    ''' </summary>
    Public Sub Refresh_Stepper_Array()
        ' Rows are steps 0 to 9, and the columns are count, heat, current and force, i.e.
        ' Stepper_Data offsets 0, 10, 20 and 30. The array is built anew on each call.
        Dim Step_Inputs(,) As NumericUpDown = {
            {NumericUpDown_Stepper_Count0, NumericUpDown_Stepper_Heat0, NumericUpDown_Stepper_Current0, NumericUpDown_Stepper_Force0},
            {NumericUpDown_Stepper_Count1, NumericUpDown_Stepper_Heat1, NumericUpDown_Stepper_Current1, NumericUpDown_Stepper_Force1},
            {NumericUpDown_Stepper_Count2, NumericUpDown_Stepper_Heat2, NumericUpDown_Stepper_Current2, NumericUpDown_Stepper_Force2},
            {NumericUpDown_Stepper_Count3, NumericUpDown_Stepper_Heat3, NumericUpDown_Stepper_Current3, NumericUpDown_Stepper_Force3},
            {NumericUpDown_Stepper_Count4, NumericUpDown_Stepper_Heat4, NumericUpDown_Stepper_Current4, NumericUpDown_Stepper_Force4},
            {NumericUpDown_Stepper_Count5, NumericUpDown_Stepper_Heat5, NumericUpDown_Stepper_Current5, NumericUpDown_Stepper_Force5},
            {NumericUpDown_Stepper_Count6, NumericUpDown_Stepper_Heat6, NumericUpDown_Stepper_Current6, NumericUpDown_Stepper_Force6},
            {NumericUpDown_Stepper_Count7, NumericUpDown_Stepper_Heat7, NumericUpDown_Stepper_Current7, NumericUpDown_Stepper_Force7},
            {NumericUpDown_Stepper_Count8, NumericUpDown_Stepper_Heat8, NumericUpDown_Stepper_Current8, NumericUpDown_Stepper_Force8},
            {NumericUpDown_Stepper_Count9, NumericUpDown_Stepper_Heat9, NumericUpDown_Stepper_Current9, NumericUpDown_Stepper_Force9}}
        ' In_Use starts True, so step 0 is always enabled.
        Dim In_Use As Boolean = True
        Dim Count_i, Count_j As Integer

        ' With counts 5, 3, 0, 7, steps 0 to 2 are enabled. The 0 at step 2 turns In_Use False for
        ' good, so step 3 and every later step are disabled despite the count of 7.
        For Count_i = 0 To 9
            For Count_j = 0 To 3
                ' Disabling leaves a step's values in Stepper_Data, and only its inputs stop
                ' taking entries.
                Step_Inputs(Count_i, Count_j).Enabled = In_Use
            Next
            ' In_Use is updated after the step's own inputs are set, so a count decides only the
            ' steps after it, and step 9's count is read but changes nothing. Once False, And
            ' keeps it False.
            In_Use = In_Use And Stepper_Data(Count_i) > 0
        Next
    End Sub
#End Region
End Class
