Imports System.Drawing
Imports Xunit

''' <summary>
''' Checks the event table, where Event_Schedule picks one row of Event_Data and the rows of
''' interval, state, channel and delay boxes read and write that row. Each event takes four columns
''' in that order, so event n's delay sits at column 4n+3.
''' </summary>
Public Class EventTests
    <Fact>
    Public Sub Each_Schedule_Keeps_Its_Events()
        Using Window = WindowTests.Start_Window()
            Window.Show()
            Window.TabControl1.SelectedTab = Window.TabPage_Event
            Window.NumericUpDown_Event_Schedule.Value = 1
            Window.ComboBox_Event_Interval0.SelectedIndex = 2
            Window.ComboBox_Event_State0.SelectedIndex = 1
            Window.ComboBox_Event_Channel0.SelectedIndex = 3
            Window.NumericUpDown_Event_Delay0.Value = 10
            ' Switching to schedule 2 must show that row's own empty values rather than carry
            ' schedule 1's over.
            Window.NumericUpDown_Event_Schedule.Value = 2
            Assert.Equal(0, Window.ComboBox_Event_Interval0.SelectedIndex)
            Window.NumericUpDown_Event_Delay3.Value = 20
            Window.NumericUpDown_Event_Schedule.Value = 1
            Assert.Equal({2, 1, 3}, {Window.ComboBox_Event_Interval0.SelectedIndex, Window.ComboBox_Event_State0.SelectedIndex,
                                    Window.ComboBox_Event_Channel0.SelectedIndex})
            Assert.Equal({10D, 0D}, {Window.NumericUpDown_Event_Delay0.Value, Window.NumericUpDown_Event_Delay3.Value})
            ' Delay3 is column 15 (4×3+3): schedule 1 keeps 0 there while schedule 2 holds the 20.
            Assert.Equal({2, 1, 3, 10, 0, 20}, {Window.Event_Data(1, 0), Window.Event_Data(1, 1), Window.Event_Data(1, 2), Window.Event_Data(1, 3),
                                               Window.Event_Data(1, 15), Window.Event_Data(2, 15)})
        End Using
    End Sub

    <Fact>
    Public Sub A_Delay_Past_Its_Limit_Turns_Red_And_Is_Not_Stored()
        Using Window = WindowTests.Start_Window()
            Window.Show()
            Window.TabControl1.SelectedTab = Window.TabPage_Event
            ' Delay2 is column 11 (4×2+3); 100 is past its limit, so the box turns red and row 0
            ' keeps 0 there.
            Window.NumericUpDown_Event_Delay2.Value = 100
            Assert.Equal(Color.Red, Window.NumericUpDown_Event_Delay2.ForeColor)
            Assert.Equal(0, Window.Event_Data(0, 11))
        End Using
    End Sub
End Class
