Imports System.Drawing.Imaging
Partial Public Class EN6041
    Inherits System.Windows.Forms.Form

    Private Sub EN6041_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Count_i As Integer

        ' Forces are stored 100 above what is shown, so new data starts at a stored 100, force 0: a
        ' stored 0 lies below the forces' limits.
        For Count_i = 0 To 99
            Schedule_data(Count_i, 2) = 100
            Schedule_data(Count_i, 3) = 100
            Schedule_data(Count_i, 4) = 100
            Schedule_data(Count_i, 5) = 100
            Schedule_data(Count_i, 29) = 100
        Next
        For Count_i = 30 To 39
            Stepper_Data(Count_i) = 100
        Next
        ' The Schedule tab is the one shown first.
        Load_Schedule_Page()
    End Sub

    ''' <summary>
    ''' Loads the page of the tab that is selected.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedTab Is TabPage_Schedule Then
            Load_Schedule_Page()
        ElseIf TabControl1.SelectedTab Is TabPage_Stepper Then
            Load_Stepper_Page()
            ' A load that changes no value raises no handler, so the table follows the data here.
            Refresh_Stepper_Array()
        ElseIf TabControl1.SelectedTab Is TabPage_Event Then
            Load_Event_Page()
        ElseIf TabControl1.SelectedTab Is TabPage_Config Or TabControl1.SelectedTab Is TabPage_Counter Or TabControl1.SelectedTab Is TabPage_Calibration Then
            Load_Config_Page()
        ElseIf TabControl1.SelectedTab Is TabPage_IO_Map Then
            Load_IO_Map_Page()
        End If
    End Sub
End Class
