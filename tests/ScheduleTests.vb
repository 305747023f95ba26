Imports System.Drawing
Imports Xunit

''' <summary>
''' Exercises the weld schedule page, where NumericUpDown_Schedule_Number picks a row of
''' Schedule_data; the boxes on the page write into that row and are reloaded from it whenever the
''' number changes. Some slots hold scaled or shifted values, and slot 22 packs flags as bits, with
''' monitor flags deciding which inputs are enabled. A value past a box's limit turns it red and
''' leaves the stored value as it was.
''' </summary>
Public Class ScheduleTests
    <Fact>
    Public Sub Each_Schedule_Keeps_Its_Values()
        Using Window = WindowTests.Start_Window()
            Window.Show()
            Window.NumericUpDown_Schedule_Number.Value = 3
            Window.NumericUpDown_Weld1_Time.Value = 12
            Window.NumericUpDown_Weld1_Heat.Value = 55
            Window.RadioButton_Weld1_CC.Checked = True
            Window.NumericUpDown_Weld1_Current.Value = 12.34D
            Window.NumericUpDown_PV_Pressure.Value = 250
            ' Schedule 4 was never set, so its boxes must show zeros and the pulse-width button,
            ' the state for a clear mode bit.
            Window.NumericUpDown_Schedule_Number.Value = 4
            Assert.Equal({0D, 0D, 0D, 0D}, {Window.NumericUpDown_Weld1_Time.Value, Window.NumericUpDown_Weld1_Heat.Value,
                                          Window.NumericUpDown_Weld1_Current.Value, Window.NumericUpDown_PV_Pressure.Value})
            Assert.True(Window.RadioButton_Weld1_PW.Checked)
            Window.NumericUpDown_Schedule_Number.Value = 3
            Assert.Equal({12D, 55D, 12.34D, 250D}, {Window.NumericUpDown_Weld1_Time.Value, Window.NumericUpDown_Weld1_Heat.Value,
                                                 Window.NumericUpDown_Weld1_Current.Value, Window.NumericUpDown_PV_Pressure.Value})
            Assert.True(Window.RadioButton_Weld1_CC.Checked)
            ' Current 12.34 is stored as 1234 (times 100), the shown pressure 250 as 350, and
            ' choosing CC sets bit 0 of the flag word in slot 22.
            Assert.Equal({12, 55, 1234, 350, 1}, {Window.Schedule_data(3, 6), Window.Schedule_data(3, 7), Window.Schedule_data(3, 8),
                                                  Window.Schedule_data(3, 2), Window.Schedule_data(3, 22)})
        End Using
    End Sub

    <Fact>
    Public Sub A_Value_Past_Its_Limit_Turns_Red_And_Is_Not_Stored()
        Using Window = WindowTests.Start_Window()
            Window.Show()
            Window.NumericUpDown_Squeeze_Time.Value = 20
            Window.NumericUpDown_Squeeze_Time.Value = 100
            Assert.Equal(Color.Red, Window.NumericUpDown_Squeeze_Time.ForeColor)
            ' 100 is past the squeeze limit, so the earlier 20 stays stored.
            Assert.Equal(20, Window.Schedule_data(0, 0))
            Window.NumericUpDown_PV_High.Value = 1000
            Assert.Equal(Color.Red, Window.NumericUpDown_PV_High.ForeColor)
            ' The refused 1000 is not stored; slot 4 keeps 100.
            Assert.Equal(100, Window.Schedule_data(0, 4))
            ' 99 is accepted, so the box goes back to black and the value is stored.
            Window.NumericUpDown_Squeeze_Time.Value = 99
            Assert.Equal(Color.Black, Window.NumericUpDown_Squeeze_Time.ForeColor)
            Assert.Equal(99, Window.Schedule_data(0, 0))
        End Using
    End Sub

    <Fact>
    Public Sub A_Flag_Box_Changes_Only_Its_Own_Bit_And_Enables_Its_Inputs()
        Using Window = WindowTests.Start_Window()
            Window.Show()
            Window.CheckBox_Valve3.Checked = True
            Window.CheckBox_Valve7.Checked = True
            Window.CheckBox_Valve3.Checked = False
            ' Valve n is bit n-1 of slot 1: valve 3 set and then cleared bit 2 (&H4), leaving only
            ' valve 7's bit 6, &H40.
            Assert.Equal(&H40, Window.Schedule_data(0, 1))
            Window.CheckBox_Current1_Monitor.Checked = True
            Assert.True(Window.NumericUpDown_Weld1_High.Enabled And Window.CheckBox_Current1_Pre_Limit.Enabled)
            Assert.False(Window.NumericUpDown_Current1_Pre_Limit.Enabled)
            ' The pre-limit number needs both the monitor and its own check box to be on.
            Window.CheckBox_Current1_Pre_Limit.Checked = True
            Assert.True(Window.NumericUpDown_Current1_Pre_Limit.Enabled)
            Window.CheckBox_Current1_Monitor.Checked = False
            Assert.False(Window.NumericUpDown_Weld1_High.Enabled Or Window.NumericUpDown_Current1_Pre_Limit.Enabled)
            ' Clearing the monitor disables its inputs and drops its own bit, but the pre-limit
            ' bit &H400 stays set.
            Assert.Equal(&H400, Window.Schedule_data(0, 22))
        End Using
    End Sub

    <Fact>
    Public Sub A_Loaded_Schedule_Enables_Its_Inputs_As_Its_Flags_Say()
        Using Window = WindowTests.Start_Window()
            Window.Show()
            ' Flags written straight into the array before a schedule is chosen test how loading
            ' reads them: &H200 is the force pre-limit and &H10 the force monitor.
            Window.Schedule_data(5, 22) = &H200
            Window.Schedule_data(6, 22) = &H10 Or &H200
            Window.NumericUpDown_Schedule_Number.Value = 5
            Assert.True(Window.CheckBox_Force_Pre_Limit.Checked)
            ' With the pre-limit bit alone the box is checked, yet it, its number and the IPS
            ' calibration group stay disabled because the monitor bit is clear.
            Assert.False(Window.NumericUpDown_Force_Pre_Limit.Enabled Or Window.CheckBox_Force_Pre_Limit.Enabled Or Window.GroupBox_IPS_Calibration.Enabled)
            Window.NumericUpDown_Schedule_Number.Value = 6
            Assert.True(Window.NumericUpDown_Force_Pre_Limit.Enabled And Window.NumericUpDown_PV_High.Enabled And Window.GroupBox_IPS_Calibration.Enabled)
            Window.NumericUpDown_Schedule_Number.Value = 5
            Assert.False(Window.NumericUpDown_Force_Pre_Limit.Enabled Or Window.NumericUpDown_PV_High.Enabled Or Window.GroupBox_IPS_Calibration.Enabled)
            ' Loading a schedule must not rewrite its flags.
            Assert.Equal(&H200, Window.Schedule_data(5, 22))
        End Using
    End Sub

    <Fact>
    Public Sub PSense_Takes_Bits_5_And_6()
        Using Window = WindowTests.Start_Window()
            Window.Show()
            Window.CheckBox_PW1_Monitor.Checked = True
            Window.ComboBox_Psense.SelectedIndex = 3
            Window.ComboBox_Psense.SelectedIndex = 2
            ' The PSense index is shifted into bits 5 and 6, so index 2 gives &H40; the earlier
            ' index 3 (&H60) must be cleared rather than OR-ed in, leaving the monitor's &H80
            ' beside it.
            Assert.Equal(&H80 Or &H40, Window.Schedule_data(0, 22))
            Assert.True(Window.NumericUpDown_PV_Trigger.Enabled)
            Window.ComboBox_Psense.SelectedIndex = 0
            Assert.Equal(&H80, Window.Schedule_data(0, 22))
            ' Index 0 clears both bits and disables the trigger that index 2 enabled.
            Assert.False(Window.NumericUpDown_PV_Trigger.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub The_Offset_Goes_To_One_Schedule_Or_To_All()
        Using Window = WindowTests.Start_Window()
            Window.Show()
            Window.NumericUpDown_Schedule_Number.Value = 2
            Window.NumericUpDown_Current_Offset.Value = -5
            ' -5 is stored as its 16-bit two's complement, &HFFFB (65536 - 5 = 65531), in schedule
            ' 2 only.
            Assert.Equal({&HFFFB, 0}, {Window.Schedule_data(2, 28), Window.Schedule_data(3, 28)})
            Window.NumericUpDown_Schedule_Number.Value = 3
            Window.NumericUpDown_Schedule_Number.Value = 2
            Assert.Equal(-5D, Window.NumericUpDown_Current_Offset.Value)
            Window.CheckBox_Current_Offset_All.Checked = True
            Window.NumericUpDown_Schedule_Number.Value = 3
            ' Checking the all box copies nothing by itself; it acts on the next change.
            Assert.Equal({&HFFFB, 0}, {Window.Schedule_data(2, 28), Window.Schedule_data(3, 28)})
            Window.NumericUpDown_Current_Offset.Value = 7
            ' With the box checked, the new 7 lands in slot 28 of every schedule, as far as row
            ' 99.
            Assert.Equal({7, 7, 7}, {Window.Schedule_data(0, 28), Window.Schedule_data(2, 28), Window.Schedule_data(99, 28)})
        End Using
    End Sub

    <Fact>
    Public Sub The_Contactor_Is_Counted_From_1()
        Using Window = WindowTests.Start_Window()
            Window.Show()
            Window.NumericUpDown_Contactor_Number.Value = 3
            ' The shown contactor number counts from 1 and is stored one lower, so 3 becomes 2.
            Assert.Equal(2, Window.Schedule_data(0, 30))
            Window.NumericUpDown_Contactor_Number.Value = 0
            ' 0 is below the first contactor, so it is refused and slot 30 keeps 2.
            Assert.Equal(Color.Red, Window.NumericUpDown_Contactor_Number.ForeColor)
            Assert.Equal(2, Window.Schedule_data(0, 30))
            Window.NumericUpDown_Schedule_Number.Value = 1
            Window.NumericUpDown_Schedule_Number.Value = 0
            ' Reloading schedule 0 adds the 1 back and shows 3.
            Assert.Equal(3D, Window.NumericUpDown_Contactor_Number.Value)
        End Using
    End Sub
End Class
