Imports System.Drawing
Imports Xunit

Public Class StepperTests
    <Fact>
    Public Sub The_Stepper_Tab_Shows_And_Keeps_The_Steps()
        Using Window = WindowTests.Start_Window()
            Window.Show()
            ' Stepper_Data keeps each field in its own block of ten: count from 0, heat from 10,
            ' current from 20 and force from 30, so indexes 0, 10, 20 and 30 are all step 0.
            Window.Stepper_Data(0) = 5
            Window.Stepper_Data(10) = 40
            Window.Stepper_Data(20) = 125
            Window.Stepper_Data(30) = 120
            Window.TabControl1.SelectedTab = Window.TabPage_Stepper
            ' Current is stored in hundredths and force with 100 added, so the stored 125 shows as
            ' 1.25 and the stored 120 shows as 20.
            Assert.Equal({5D, 40D, 1.25D, 20D}, {Window.NumericUpDown_Stepper_Count0.Value, Window.NumericUpDown_Stepper_Heat0.Value,
                                               Window.NumericUpDown_Stepper_Current0.Value, Window.NumericUpDown_Stepper_Force0.Value})
            Window.NumericUpDown_Stepper_Count1.Value = 3
            Window.NumericUpDown_Stepper_Heat1.Value = 50
            Window.NumericUpDown_Stepper_Current1.Value = 2.5D
            Window.NumericUpDown_Stepper_Force1.Value = 30
            Window.ComboBox_Stepper_Control.SelectedIndex = 2
            ' Going the other way, 2.5 is stored as 250 and force 30 as 130, and index 40 holds
            ' the control combo box's selected index.
            Assert.Equal({3, 50, 250, 130, 2}, {Window.Stepper_Data(1), Window.Stepper_Data(11), Window.Stepper_Data(21),
                                               Window.Stepper_Data(31), Window.Stepper_Data(40)})
            ' Leaving the tab and coming back checks that the step 1 values survive a tab change
            ' and are not reset.
            Window.TabControl1.SelectedTab = Window.TabPage_Event
            Window.TabControl1.SelectedTab = Window.TabPage_Stepper
            Assert.Equal({3D, 50D, 2.5D, 30D}, {Window.NumericUpDown_Stepper_Count1.Value, Window.NumericUpDown_Stepper_Heat1.Value,
                                              Window.NumericUpDown_Stepper_Current1.Value, Window.NumericUpDown_Stepper_Force1.Value})
        End Using
    End Sub

    <Fact>
    Public Sub A_Stepper_Value_Past_Its_Limit_Turns_Red_And_Is_Not_Stored()
        Using Window = WindowTests.Start_Window()
            Window.Show()
            Window.TabControl1.SelectedTab = Window.TabPage_Stepper
            ' After 1000 is set, Stepper_Data(30) still holds 100, which is force 0 under the
            ' plus-100 storage.
            Window.NumericUpDown_Stepper_Force0.Value = 1000
            Assert.Equal(Color.Red, Window.NumericUpDown_Stepper_Force0.ForeColor)
            Assert.Equal(100, Window.Stepper_Data(30))
        End Using
    End Sub

    <Fact>
    Public Sub Only_The_Steps_After_Counts_Above_0_Are_In_Use()
        Using Window = WindowTests.Start_Window()
            Window.Show()
            Window.TabControl1.SelectedTab = Window.TabPage_Stepper
            ' At first only step 0 is editable, because each later step opens only when the count
            ' before it is above 0.
            Assert.True(Window.NumericUpDown_Stepper_Force0.Enabled)
            Assert.False(Window.NumericUpDown_Stepper_Count1.Enabled)
            Window.NumericUpDown_Stepper_Count0.Value = 4
            Window.NumericUpDown_Stepper_Count1.Value = 2
            ' With Count0 = 4 and Count1 = 2, step 2 opens, but step 3 stays closed because Count2
            ' is still 0.
            Assert.True(Window.NumericUpDown_Stepper_Heat2.Enabled)
            Assert.False(Window.NumericUpDown_Stepper_Current3.Enabled)
            ' Setting Count0 back to 0 closes step 1 and also step 2, even though Count1 still
            ' holds 2.
            Window.NumericUpDown_Stepper_Count0.Value = 0
            Assert.False(Window.NumericUpDown_Stepper_Count1.Enabled Or Window.NumericUpDown_Stepper_Force2.Enabled)
        End Using
    End Sub
End Class
