Imports Xunit

''' <summary>
''' Checks that each input, output and resource combo box on the IO map tab stores its selected
''' index in its map array, and that selecting the tab again refills the boxes from those arrays.
''' </summary>
Public Class IOMapTests
    <Fact>
    Public Sub The_IO_Map_Keeps_Each_Choice()
        Using Window = WindowTests.Start_Window()
            Window.Show()
            Window.TabControl1.SelectedTab = Window.TabPage_IO_Map
            Window.ComboBox_Input_02.SelectedIndex = 3
            Window.ComboBox_Input_32.SelectedIndex = 5
            Window.ComboBox_Output_24.SelectedIndex = 9
            Window.ComboBox_Resource17.SelectedIndex = 2
            ' Box names count from 1 and array slots from 0, so Input_02 writes Input_Map(1) and
            ' Output_24 writes Output_Map(23); Input_Map(0) was never touched and stays 0.
            Assert.Equal({0, 3, 5, 9, 2}, {Window.Input_Map(0), Window.Input_Map(1), Window.Input_Map(31), Window.Output_Map(23), Window.Resource_Map(16)})
            ' Set straight in the array, so only the tab reload can put it into
            ' ComboBox_Output_01.
            Window.Output_Map(0) = 1
            Window.TabControl1.SelectedTab = Window.TabPage_Schedule
            Window.TabControl1.SelectedTab = Window.TabPage_IO_Map
            Assert.Equal({3, 5, 1, 9, 2}, {Window.ComboBox_Input_02.SelectedIndex, Window.ComboBox_Input_32.SelectedIndex, Window.ComboBox_Output_01.SelectedIndex,
                                          Window.ComboBox_Output_24.SelectedIndex, Window.ComboBox_Resource17.SelectedIndex})
        End Using
    End Sub
End Class
