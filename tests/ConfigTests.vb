Imports System.Drawing
Imports Xunit

''' <summary>
''' Drives the settings window through its controls and checks what lands in Config_Data, the array
''' those controls write into and are refilled from. Each test opens a window with
''' WindowTests.Start_Window inside Using, shows it, selects the tab holding the controls, then sets
''' values and reads back both the array slots and the controls. The tests cover scaling into slots,
''' refusal of out-of-range entries and the enabling of groups.
''' </summary>
Public Class ConfigTests
    <Fact>
    Public Sub The_Config_Counter_And_Calibration_Tabs_Keep_Their_Settings()
        Using Window = WindowTests.Start_Window()
            Window.Show()
            Window.TabControl1.SelectedTab = Window.TabPage_Config
            Window.ComboBox_Force_Units.SelectedIndex = 2
            Window.NumericUpDown_Max_Current.Value = 12.5D
            Window.TabControl1.SelectedTab = Window.TabPage_Counter
            Window.NumericUpDown_Max_Part_Count.Value = 500
            Window.TabControl1.SelectedTab = Window.TabPage_Calibration
            Window.NumericUpDown_IPC_PT2_Force.Value = 30
            ' Current is stored times 100, so 12.5 lands as 1250 in slot 31, while the unit choice
            ' goes in as its plain index.
            Assert.Equal({2, 1250, 500, 30}, {Window.Config_Data(15), Window.Config_Data(31), Window.Config_Data(37), Window.Config_Data(41)})
            ' Writing the array directly, then leaving and re-entering the tab, checks that
            ' selecting a tab refills its controls from Config_Data; the 40 must come back in the
            ' IPS PT1 force box.
            Window.Config_Data(43) = 40
            Window.TabControl1.SelectedTab = Window.TabPage_Schedule
            Window.TabControl1.SelectedTab = Window.TabPage_Calibration
            Assert.Equal({12.5D, 500D, 30D, 40D}, {Window.NumericUpDown_Max_Current.Value, Window.NumericUpDown_Max_Part_Count.Value,
                                                Window.NumericUpDown_IPC_PT2_Force.Value, Window.NumericUpDown_IPS_PT1_Force.Value})
            Assert.Equal(2, Window.ComboBox_Force_Units.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub A_Setting_Past_Its_Limit_Turns_Red_And_Is_Not_Stored()
        Using Window = WindowTests.Start_Window()
            Window.Show()
            Window.TabControl1.SelectedTab = Window.TabPage_Config
            ' 1000 is past the high-voltage box's limit, so the box must turn red and slot 35 keep
            ' its starting 0.
            Window.NumericUpDown_Voltage_High.Value = 1000
            Assert.Equal(Color.Red, Window.NumericUpDown_Voltage_High.ForeColor)
            Assert.Equal(0, Window.Config_Data(35))
        End Using
    End Sub

    <Fact>
    Public Sub Each_Enabling_Setting_Enables_Only_Its_Own_Group()
        Using Window = WindowTests.Start_Window()
            Window.Show()
            Window.TabControl1.SelectedTab = Window.TabPage_Config
            ' With every enabling setting off at start, none of the four groups' inputs may be
            ' enabled.
            Assert.False(Window.NumericUpDown_Voltage_High.Enabled Or Window.NumericUpDown_Line_Voltage_Sensitivity.Enabled Or
                         Window.NumericUpDown_Max_Weld_Count.Enabled Or Window.NumericUpDown_AVC_Nominal_Voltage.Enabled)
            Window.CheckBox_Line_Voltage_Monitor.Checked = True
            Assert.True(Window.NumericUpDown_Voltage_High.Enabled And Window.NumericUpDown_Voltage_Low.Enabled And
                        Window.NumericUpDown_Line_Voltage_Sensitivity.Enabled)
            ' Turning on line-voltage monitoring must leave the counter group alone.
            Assert.False(Window.NumericUpDown_Max_Part_Count.Enabled)
            Window.CheckBox_Counter_Enable.Checked = True
            Assert.True(Window.NumericUpDown_Max_Part_Count.Enabled And Window.NumericUpDown_Max_Weld_Count.Enabled)
            Window.ComboBox_AVC_Mode.SelectedIndex = 1
            Assert.True(Window.NumericUpDown_AVC_Nominal_Voltage.Enabled)
            ' Each enabling control stores 1 in its own slot: the line-voltage monitor in 0, the
            ' counter in 1 and AVC mode in 4.
            Assert.Equal({1, 1, 1}, {Window.Config_Data(0), Window.Config_Data(1), Window.Config_Data(4)})
            Window.CheckBox_Line_Voltage_Monitor.Checked = False
            ' Clearing the monitor disables its group again and writes 0 back to slot 0.
            Assert.False(Window.NumericUpDown_Voltage_Low.Enabled)
            Assert.Equal(0, Window.Config_Data(0))
        End Using
    End Sub
End Class
