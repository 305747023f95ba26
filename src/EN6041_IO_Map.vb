Partial Public Class EN6041
    Inherits System.Windows.Forms.Form
#Region "IO map"
    ''' <summary>
    ''' The item chosen in each I/O map box: Input_Map(0) for ComboBox_Input_01, Output_Map(0) for
    ''' ComboBox_Output_01, Resource_Map(0) for ComboBox_Resource01 and so on.
    ''' </summary>
    Friend Input_Map(31) As Integer
    ''' <summary>
    ''' Holds 24 words against 32 in the other two maps, one per box that Output_Boxes returns.
    ''' </summary>
    Friend Output_Map(23) As Integer
    ''' <summary>
    ''' The maps start at 0, so a load before any change selects the first item of every box.
    ''' </summary>
    Friend Resource_Map(31) As Integer

    ''' <summary>
    ''' The boxes of each family, in the order of its map.
    ''' </summary>
    Private Function Input_Boxes() As ComboBox()
        ' A new array is built on each call. Its order is the map order, so ComboBox_Input_01
        ' pairs with Input_Map(0). Both the load loop and the handler's IndexOf rely on this
        ' order, and reordering the list moves every box onto another map word.
        Return {ComboBox_Input_01, ComboBox_Input_02, ComboBox_Input_03, ComboBox_Input_04, ComboBox_Input_05,
            ComboBox_Input_06, ComboBox_Input_07, ComboBox_Input_08, ComboBox_Input_09, ComboBox_Input_10,
            ComboBox_Input_11, ComboBox_Input_12, ComboBox_Input_13, ComboBox_Input_14, ComboBox_Input_15,
            ComboBox_Input_16, ComboBox_Input_17, ComboBox_Input_18, ComboBox_Input_19, ComboBox_Input_20,
            ComboBox_Input_21, ComboBox_Input_22, ComboBox_Input_23, ComboBox_Input_24, ComboBox_Input_25,
            ComboBox_Input_26, ComboBox_Input_27, ComboBox_Input_28, ComboBox_Input_29, ComboBox_Input_30,
            ComboBox_Input_31, ComboBox_Input_32}
    End Function
    Private Function Output_Boxes() As ComboBox()
        ' Holds 24 boxes, matching Output_Map and the 0 To 23 loop in Load_IO_Map_Page.
        Return {ComboBox_Output_01, ComboBox_Output_02, ComboBox_Output_03, ComboBox_Output_04, ComboBox_Output_05,
            ComboBox_Output_06, ComboBox_Output_07, ComboBox_Output_08, ComboBox_Output_09, ComboBox_Output_10,
            ComboBox_Output_11, ComboBox_Output_12, ComboBox_Output_13, ComboBox_Output_14, ComboBox_Output_15,
            ComboBox_Output_16, ComboBox_Output_17, ComboBox_Output_18, ComboBox_Output_19, ComboBox_Output_20,
            ComboBox_Output_21, ComboBox_Output_22, ComboBox_Output_23, ComboBox_Output_24}
    End Function
    Private Function Resource_Boxes() As ComboBox()
        ' Holds 32 boxes like the input family, so the two families share one loop.
        Return {ComboBox_Resource01, ComboBox_Resource02, ComboBox_Resource03, ComboBox_Resource04, ComboBox_Resource05,
            ComboBox_Resource06, ComboBox_Resource07, ComboBox_Resource08, ComboBox_Resource09, ComboBox_Resource10,
            ComboBox_Resource11, ComboBox_Resource12, ComboBox_Resource13, ComboBox_Resource14, ComboBox_Resource15,
            ComboBox_Resource16, ComboBox_Resource17, ComboBox_Resource18, ComboBox_Resource19, ComboBox_Resource20,
            ComboBox_Resource21, ComboBox_Resource22, ComboBox_Resource23, ComboBox_Resource24, ComboBox_Resource25,
            ComboBox_Resource26, ComboBox_Resource27, ComboBox_Resource28, ComboBox_Resource29, ComboBox_Resource30,
            ComboBox_Resource31, ComboBox_Resource32}
    End Function

    ''' <summary>
    ''' Copies each map into its boxes. A SelectedIndex set that changes a box raises the family
    ''' handler, which writes the same index back, so the maps end unchanged.
    ''' </summary>
    Public Sub Load_IO_Map_Page()
        Dim Count_i As Integer

        ' The input and resource maps have 32 entries each and share one loop. Both box arrays are
        ' rebuilt on every pass.
        For Count_i = 0 To 31
            ' The maps get no range check here. A -1 clears the box, while a value below -1 or not
            ' below the item count throws.
            Input_Boxes()(Count_i).SelectedIndex = Input_Map(Count_i)
            Resource_Boxes()(Count_i).SelectedIndex = Resource_Map(Count_i)
        Next
        ' Outputs run in their own loop, 0 to 23, because that family has 24 boxes.
        For Count_i = 0 To 23
            Output_Boxes()(Count_i).SelectedIndex = Output_Map(Count_i)
        Next
    End Sub

    ''' <summary>
    ''' One handler serves all 32 input boxes, and sender tells which one fired.
    ''' </summary>
    Private Sub ComboBox_Input_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _
            ComboBox_Input_01.SelectedIndexChanged, ComboBox_Input_02.SelectedIndexChanged, _
            ComboBox_Input_03.SelectedIndexChanged, ComboBox_Input_04.SelectedIndexChanged, _
            ComboBox_Input_05.SelectedIndexChanged, ComboBox_Input_06.SelectedIndexChanged, _
            ComboBox_Input_07.SelectedIndexChanged, ComboBox_Input_08.SelectedIndexChanged, _
            ComboBox_Input_09.SelectedIndexChanged, ComboBox_Input_10.SelectedIndexChanged, _
            ComboBox_Input_11.SelectedIndexChanged, ComboBox_Input_12.SelectedIndexChanged, _
            ComboBox_Input_13.SelectedIndexChanged, ComboBox_Input_14.SelectedIndexChanged, _
            ComboBox_Input_15.SelectedIndexChanged, ComboBox_Input_16.SelectedIndexChanged, _
            ComboBox_Input_17.SelectedIndexChanged, ComboBox_Input_18.SelectedIndexChanged, _
            ComboBox_Input_19.SelectedIndexChanged, ComboBox_Input_20.SelectedIndexChanged, _
            ComboBox_Input_21.SelectedIndexChanged, ComboBox_Input_22.SelectedIndexChanged, _
            ComboBox_Input_23.SelectedIndexChanged, ComboBox_Input_24.SelectedIndexChanged, _
            ComboBox_Input_25.SelectedIndexChanged, ComboBox_Input_26.SelectedIndexChanged, _
            ComboBox_Input_27.SelectedIndexChanged, ComboBox_Input_28.SelectedIndexChanged, _
            ComboBox_Input_29.SelectedIndexChanged, ComboBox_Input_30.SelectedIndexChanged, _
            ComboBox_Input_31.SelectedIndexChanged, ComboBox_Input_32.SelectedIndexChanged
        ' IndexOf finds sender in a fresh Input_Boxes array, e.g. ComboBox_Input_05 gives 4, so
        ' Input_Map(4) takes its index. sender is an Object, so SelectedIndex is read by late
        ' binding, and a cleared box stores -1.
        Input_Map(Array.IndexOf(Input_Boxes(), sender)) = sender.SelectedIndex
    End Sub
    ''' <summary>
    ''' Serves the 24 output boxes in the same way.
    ''' </summary>
    Private Sub ComboBox_Output_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _
            ComboBox_Output_01.SelectedIndexChanged, ComboBox_Output_02.SelectedIndexChanged, _
            ComboBox_Output_03.SelectedIndexChanged, ComboBox_Output_04.SelectedIndexChanged, _
            ComboBox_Output_05.SelectedIndexChanged, ComboBox_Output_06.SelectedIndexChanged, _
            ComboBox_Output_07.SelectedIndexChanged, ComboBox_Output_08.SelectedIndexChanged, _
            ComboBox_Output_09.SelectedIndexChanged, ComboBox_Output_10.SelectedIndexChanged, _
            ComboBox_Output_11.SelectedIndexChanged, ComboBox_Output_12.SelectedIndexChanged, _
            ComboBox_Output_13.SelectedIndexChanged, ComboBox_Output_14.SelectedIndexChanged, _
            ComboBox_Output_15.SelectedIndexChanged, ComboBox_Output_16.SelectedIndexChanged, _
            ComboBox_Output_17.SelectedIndexChanged, ComboBox_Output_18.SelectedIndexChanged, _
            ComboBox_Output_19.SelectedIndexChanged, ComboBox_Output_20.SelectedIndexChanged, _
            ComboBox_Output_21.SelectedIndexChanged, ComboBox_Output_22.SelectedIndexChanged, _
            ComboBox_Output_23.SelectedIndexChanged, ComboBox_Output_24.SelectedIndexChanged
        ' ComboBox_Output_24 gives 23, the last word of Output_Map.
        Output_Map(Array.IndexOf(Output_Boxes(), sender)) = sender.SelectedIndex
    End Sub
    ''' <summary>
    ''' Serves the 32 resource boxes in the same way.
    ''' </summary>
    Private Sub ComboBox_Resource_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _
            ComboBox_Resource01.SelectedIndexChanged, ComboBox_Resource02.SelectedIndexChanged, _
            ComboBox_Resource03.SelectedIndexChanged, ComboBox_Resource04.SelectedIndexChanged, _
            ComboBox_Resource05.SelectedIndexChanged, ComboBox_Resource06.SelectedIndexChanged, _
            ComboBox_Resource07.SelectedIndexChanged, ComboBox_Resource08.SelectedIndexChanged, _
            ComboBox_Resource09.SelectedIndexChanged, ComboBox_Resource10.SelectedIndexChanged, _
            ComboBox_Resource11.SelectedIndexChanged, ComboBox_Resource12.SelectedIndexChanged, _
            ComboBox_Resource13.SelectedIndexChanged, ComboBox_Resource14.SelectedIndexChanged, _
            ComboBox_Resource15.SelectedIndexChanged, ComboBox_Resource16.SelectedIndexChanged, _
            ComboBox_Resource17.SelectedIndexChanged, ComboBox_Resource18.SelectedIndexChanged, _
            ComboBox_Resource19.SelectedIndexChanged, ComboBox_Resource20.SelectedIndexChanged, _
            ComboBox_Resource21.SelectedIndexChanged, ComboBox_Resource22.SelectedIndexChanged, _
            ComboBox_Resource23.SelectedIndexChanged, ComboBox_Resource24.SelectedIndexChanged, _
            ComboBox_Resource25.SelectedIndexChanged, ComboBox_Resource26.SelectedIndexChanged, _
            ComboBox_Resource27.SelectedIndexChanged, ComboBox_Resource28.SelectedIndexChanged, _
            ComboBox_Resource29.SelectedIndexChanged, ComboBox_Resource30.SelectedIndexChanged, _
            ComboBox_Resource31.SelectedIndexChanged, ComboBox_Resource32.SelectedIndexChanged
        ' Every box listed in Handles must also be in Resource_Boxes, or IndexOf returns -1 and
        ' the store throws.
        Resource_Map(Array.IndexOf(Resource_Boxes(), sender)) = sender.SelectedIndex
    End Sub
#End Region
End Class
