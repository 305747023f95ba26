Partial Public Class EN6041
    Inherits System.Windows.Forms.Form
#Region "Config"
    ''' <summary>
    ''' Config_Data layout, one word a control: 0 line voltage monitor and 1 counter enable (0 or 1);
    ''' combo boxes, the chosen index: 2 2-palm mode, 3 87 delay, 4 AVC mode, 5/6 analog in 1/2
    ''' function, 7/8 analog out 1/2 function, 9/10 analog input 1/2 unit, 11/12 analog output 1/2
    ''' unit, 13 communication mode, 14 current feedback, 15 force units, 16 half cycle, 17 on fault,
    ''' 18 pressure control, 19 schedule select, 20 sequencer; 21 AVC nominal voltage, 22 background
    ''' pressure, 23 blanking, 24 coil sensitivity, 25 contactor off delay, 26 control ID, 27 cylinder
    ''' diameter, 28 display return, 29 heat offset limit, 30 line voltage sensitivity, 31 max current,
    ''' 32 power factor, 33 turns ratio, 34 use schedule, 35/36 voltage high/low; counter: 37 max part
    ''' count, 38 max weld count; calibration: 39-42 IPC point 1 force and current, point 2 force and
    ''' current, 43-46 the same for IPS. Currents are stored in hundredths.
    ''' </summary>
    Friend Config_Data(46) As Integer
    ''' <summary>
    ''' (min, max) for each position of Config_Data, on the stored scale.
    ''' </summary>
    Friend Cfg_Max_Min() As Integer = {0, 1, 0, 1,
        0, 1, 0, 1, 0, 1, 0, 2, 0, 2, 0, 2, 0, 2, 0, 1, 0, 1, 0, 1, 0, 1, 0, 1, 0, 2, 0, 2, 0, 1, 0, 1, 0, 1, 0, 1, 0, 1,
        0, 999, 0, 99, 0, 99, 0, 99, 0, 99, 0, 99, 0, 99, 0, 99, 0, 99, 0, 99, 0, 9999, 0, 99, 0, 999, 0, 99, 0, 999, 0, 999,
        0, 9999, 0, 9999,
        0, 99, 0, 9999, 0, 99, 0, 9999, 0, 99, 0, 9999, 0, 99, 0, 9999}
    ''' <summary>
    ''' True when Input_Data lies outside the (min, max) pair of Data_Position in Cfg_Max_Min.
    ''' </summary>
    Public Function Check_Config_Invalid(ByVal Input_Data As Integer, ByVal Data_Position As Integer) As Boolean
        ' Or evaluates both comparisons, and Data_Position must be 0 to 46 or the lookup throws.
        ' Position 31, for example, reads entries 62 and 63 and so allows 0 to 9999.
        Return Input_Data < Cfg_Max_Min(Data_Position * 2) Or Input_Data > Cfg_Max_Min(Data_Position * 2 + 1)
    End Function
    ''' <summary>
    ''' Shows a stored word in a numeric box, or the position's max in red when the word is out of
    ''' range. Setting Value raises the box's ValueChanged only when the value changes, and the
    ''' handler then writes the shown value back into Config_Data. An out-of-range word is therefore
    ''' replaced by the max, unless the box already showed the max, in which case no event runs and
    ''' the word stays as it was.
    ''' </summary>
    Public Sub Load_Config_NumericUpDown(ByRef Interface_Object As Object, ByVal Input_Data As Integer, ByVal Data_Position As Integer)
        If Check_Config_Invalid(Input_Data, Data_Position) = False Then
            ' Interface_Object is an Object, so Value is reached by late binding and fails only at
            ' run time on a control without it. The box's Minimum and Maximum must span the
            ' position's range, or the assignment throws.
            Interface_Object.Value = Input_Data
            ' Black clears a red mark left by an earlier rejected load or entry in the same box.
            Interface_Object.ForeColor = Color.Black
        Else
            ' For example, an out-of-range word at position 22 shows 99, entry 45 of Cfg_Max_Min.
            Interface_Object.Value = Cfg_Max_Min(Data_Position * 2 + 1) 'maxim
            ' If Value changed, the save run by ValueChanged has already put the max into
            ' Config_Data and set black. Red, set afterwards, marks that the old word was
            ' replaced.
            Interface_Object.ForeColor = Color.Red
        End If
    End Sub
    ''' <summary>
    ''' Called from each numeric handler with a Config_Data element passed ByRef, so an accepted
    ''' value lands in the array itself.
    ''' </summary>
    Public Sub Save_Config_NumericUpDown(ByRef Interface_Object As Object, ByRef Input_Data As Integer, ByVal Data_Position As Integer)
        ' Value is a Decimal here and becomes an Integer at run time for the check.
        If Check_Config_Invalid(Interface_Object.Value, Data_Position) = False Then
            Input_Data = Interface_Object.Value
            Interface_Object.ForeColor = Color.Black
        Else
            ' A rejected value stays on screen in red while Config_Data keeps its last accepted
            ' word.
            Interface_Object.ForeColor = Color.Red
        End If
    End Sub
    ''' <summary>
    ''' The stored word is used as the list position. Setting SelectedIndex raises
    ''' SelectedIndexChanged when the index changes, so the handler saves the index back. An index
    ''' not below the item count throws.
    ''' </summary>
    Public Sub Load_Config_ComboBox(ByRef Interface_Object As Object, ByVal Input_Data As Integer, ByVal Data_Position As Integer)
        If Check_Config_Invalid(Input_Data, Data_Position) = False Then
            Interface_Object.SelectedIndex = Input_Data
            Interface_Object.ForeColor = Color.Black
        Else
            ' The position's max becomes the index, e.g. 2 for the analog function boxes at
            ' positions 5 to 8, so each list needs at least max + 1 items.
            Interface_Object.SelectedIndex = Cfg_Max_Min(Data_Position * 2 + 1) 'maxim
            Interface_Object.ForeColor = Color.Red
        End If
    End Sub
    ''' <summary>
    ''' SelectedIndex is -1 with nothing selected. -1 is below every minimum in Cfg_Max_Min, so a
    ''' cleared list is marked red and stores nothing.
    ''' </summary>
    Public Sub Save_Config_ComboBox(ByRef Interface_Object As Object, ByRef Input_Data As Integer, ByVal Data_Position As Integer)
        If Check_Config_Invalid(Interface_Object.SelectedIndex, Data_Position) = False Then
            Input_Data = Interface_Object.SelectedIndex
            Interface_Object.ForeColor = Color.Black
        Else
            Interface_Object.ForeColor = Color.Red
        End If
    End Sub
    ''' <summary>
    ''' Used for the words kept in hundredths: max current at 31 and the four calibration currents
    ''' at 40, 42, 44 and 46.
    ''' </summary>
    Public Sub Load_Config_Current(ByRef Interface_Object As Object, ByVal Input_Data As Integer, ByVal Data_Position As Integer)
        If Check_Config_Invalid(Input_Data, Data_Position) = False Then
            ' Input_Data / 100 is a floating division, so stored 1234 shows 12.34.
            Interface_Object.Value = Input_Data / 100
            Interface_Object.ForeColor = Color.Black
        Else
            ' The max of each current position is 9999, shown as 99.99.
            Interface_Object.Value = Cfg_Max_Min(Data_Position * 2 + 1) / 100 'maxim
            Interface_Object.ForeColor = Color.Red
        End If
    End Sub
    ''' <summary>
    ''' Reverses Load_Config_Current: the shown value times 100 is checked and stored, so 12.34
    ''' entered is stored as 1234.
    ''' </summary>
    Public Sub Save_Config_Current(ByRef Interface_Object As Object, ByRef Input_Data As Integer, ByVal Data_Position As Integer)
        ' Value * 100 is a Decimal, converted to Integer at run time, which rounds any part finer
        ' than a hundredth to a whole number.
        If Check_Config_Invalid(Interface_Object.Value * 100, Data_Position) = False Then
            ' The product is worked out again for the store and gives the same Integer as the
            ' check.
            Input_Data = Interface_Object.Value * 100
            Interface_Object.ForeColor = Color.Black
        Else
            Interface_Object.ForeColor = Color.Red
        End If
    End Sub
    ''' <summary>
    ''' Shows Config_Data on the Config, Counter and Calibration pages.
    ''' </summary>
    Public Sub Load_Config_Page()
        ' Any nonzero word checks the box. Positions 0 and 1 get no range check and no red mark.
        CheckBox_Line_Voltage_Monitor.Checked = Config_Data(0) <> 0
        CheckBox_Counter_Enable.Checked = Config_Data(1) <> 0
        ' Positions 2 to 20 are list indexes checked against Cfg_Max_Min. Most allow 0 to 1, while
        ' the analog function boxes at 5 to 8 and positions 14 and 15 allow 0 to 2.
        Load_Config_ComboBox(ComboBox_2palm_Mode, Config_Data(2), 2)
        Load_Config_ComboBox(ComboBox_87_Delay, Config_Data(3), 3)
        Load_Config_ComboBox(ComboBox_AVC_Mode, Config_Data(4), 4)
        Load_Config_ComboBox(ComboBox_Analog_In1_Function, Config_Data(5), 5)
        Load_Config_ComboBox(ComboBox_Analog_In2_Function, Config_Data(6), 6)
        Load_Config_ComboBox(ComboBox_Analog_Out1_Function, Config_Data(7), 7)
        Load_Config_ComboBox(ComboBox_Analog_Out2_Function, Config_Data(8), 8)
        Load_Config_ComboBox(ComboBox_Analog_Input1_Unit, Config_Data(9), 9)
        Load_Config_ComboBox(ComboBox_Analog_Input2_Unit, Config_Data(10), 10)
        Load_Config_ComboBox(ComboBox_Analog_Output1_Unit, Config_Data(11), 11)
        Load_Config_ComboBox(ComboBox_Analog_Output2_Unit, Config_Data(12), 12)
        Load_Config_ComboBox(ComboBox_Communication_Mode, Config_Data(13), 13)
        Load_Config_ComboBox(ComboBox_Current_Feedback, Config_Data(14), 14)
        Load_Config_ComboBox(ComboBox_Force_Units, Config_Data(15), 15)
        Load_Config_ComboBox(ComboBox_Half_Cycle, Config_Data(16), 16)
        Load_Config_ComboBox(ComboBox_On_Fault, Config_Data(17), 17)
        Load_Config_ComboBox(ComboBox_Pressure_Control, Config_Data(18), 18)
        Load_Config_ComboBox(ComboBox_Schedule_Select, Config_Data(19), 19)
        Load_Config_ComboBox(ComboBox_Sequencer_SW, Config_Data(20), 20)
        ' Positions 21 to 38 show the stored number as it is. Most allow 0 to 99, with 0 to 999 at
        ' 21, 33, 35 and 36 and 0 to 9999 at 31, 37 and 38.
        Load_Config_NumericUpDown(NumericUpDown_AVC_Nominal_Voltage, Config_Data(21), 21)
        Load_Config_NumericUpDown(NumericUpDown_Background_Pressure, Config_Data(22), 22)
        Load_Config_NumericUpDown(NumericUpDown_Blanking, Config_Data(23), 23)
        Load_Config_NumericUpDown(NumericUpDown_Coil_Sensitivity, Config_Data(24), 24)
        Load_Config_NumericUpDown(NumericUpDown_Contactor_Off_Delay, Config_Data(25), 25)
        Load_Config_NumericUpDown(NumericUpDown_Control_ID, Config_Data(26), 26)
        Load_Config_NumericUpDown(NumericUpDown_Cyclinder_Diameter, Config_Data(27), 27)
        Load_Config_NumericUpDown(NumericUpDown_Display_Return, Config_Data(28), 28)
        Load_Config_NumericUpDown(NumericUpDown_Heat_Offset_Limit, Config_Data(29), 29)
        Load_Config_NumericUpDown(NumericUpDown_Line_Voltage_Sensitivity, Config_Data(30), 30)
        ' Max current is the only box in this block that goes through the hundredths helper. Its
        ' range of 0 to 9999 shows as 0 to 99.99.
        Load_Config_Current(NumericUpDown_Max_Current, Config_Data(31), 31)
        Load_Config_NumericUpDown(NumericUpDown_Power_Factor, Config_Data(32), 32)
        Load_Config_NumericUpDown(NumericUpDown_Turns_Ratio, Config_Data(33), 33)
        Load_Config_NumericUpDown(NumericUpDown_Use_Schedule, Config_Data(34), 34)
        Load_Config_NumericUpDown(NumericUpDown_Voltage_High, Config_Data(35), 35)
        Load_Config_NumericUpDown(NumericUpDown_Voltage_Low, Config_Data(36), 36)
        ' The counter limits are loaded whether or not the counter is enabled. Enabling only
        ' decides whether their boxes take input.
        Load_Config_NumericUpDown(NumericUpDown_Max_Part_Count, Config_Data(37), 37)
        Load_Config_NumericUpDown(NumericUpDown_Max_Weld_Count, Config_Data(38), 38)
        ' The calibration points alternate force, 0 to 99 as shown, and current, 0 to 9999 in
        ' hundredths. IPC point 1 is positions 39 and 40, and IPS point 2 is 45 and 46.
        Load_Config_NumericUpDown(NumericUpDown_IPC_PT1_Force, Config_Data(39), 39)
        Load_Config_Current(NumericUpDown_IPC_PT1_Current, Config_Data(40), 40)
        Load_Config_NumericUpDown(NumericUpDown_IPC_PT2_Force, Config_Data(41), 41)
        Load_Config_Current(NumericUpDown_IPC_PT2_Current, Config_Data(42), 42)
        Load_Config_NumericUpDown(NumericUpDown_IPS_PT1_Force, Config_Data(43), 43)
        Load_Config_Current(NumericUpDown_IPS_PT1_Current, Config_Data(44), 44)
        Load_Config_NumericUpDown(NumericUpDown_IPS_PT2_Force, Config_Data(45), 45)
        Load_Config_Current(NumericUpDown_IPS_PT2_Current, Config_Data(46), 46)
        ' A box whose state does not change raises no event, so the handlers run here to leave the
        ' inputs of each group enabled as the stored setting says.
        CheckBox_Line_Voltage_Monitor_CheckedChanged(Nothing, Nothing)
        ' Both handlers ignore sender and e, so Nothing is passed. Each also rewrites its word as
        ' exactly 0 or 1, so a stored 5 is saved back as 1.
        CheckBox_Counter_Enable_CheckedChanged(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Keeps Config_Data(0) in step with the box and enables the voltage high, voltage low and
    ''' sensitivity inputs only while it is checked. Their words at 35, 36 and 30 stay in
    ''' Config_Data while the inputs are disabled.
    ''' </summary>
    Private Sub CheckBox_Line_Voltage_Monitor_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Line_Voltage_Monitor.CheckedChanged
        If CheckBox_Line_Voltage_Monitor.Checked = True Then
            Config_Data(0) = 1
            NumericUpDown_Voltage_High.Enabled = True
            NumericUpDown_Voltage_Low.Enabled = True
            NumericUpDown_Line_Voltage_Sensitivity.Enabled = True
        Else
            Config_Data(0) = 0
            NumericUpDown_Voltage_High.Enabled = False
            NumericUpDown_Voltage_Low.Enabled = False
            NumericUpDown_Line_Voltage_Sensitivity.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Follows the same pattern for the counter: Config_Data(1) tracks the box, and the part and
    ''' weld count limits at 37 and 38 are enabled only while it is checked. Their words are kept
    ''' while disabled.
    ''' </summary>
    Private Sub CheckBox_Counter_Enable_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Counter_Enable.CheckedChanged
        If CheckBox_Counter_Enable.Checked = True Then
            Config_Data(1) = 1
            NumericUpDown_Max_Part_Count.Enabled = True
            NumericUpDown_Max_Weld_Count.Enabled = True
        Else
            Config_Data(1) = 0
            NumericUpDown_Max_Part_Count.Enabled = False
            NumericUpDown_Max_Weld_Count.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Each list handler passes its own Config_Data element ByRef with its position, so the new
    ''' index is checked and written into the array. A rejected index leaves the element as it was.
    ''' </summary>
    Private Sub ComboBox_2palm_Mode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_2palm_Mode.SelectedIndexChanged
        Save_Config_ComboBox(ComboBox_2palm_Mode, Config_Data(2), 2)
    End Sub
    Private Sub ComboBox_87_Delay_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_87_Delay.SelectedIndexChanged
        Save_Config_ComboBox(ComboBox_87_Delay, Config_Data(3), 3)
    End Sub
    ''' <summary>
    ''' AVC mode allows 0 or 1. Enabled is read from Config_Data(4) after the save, not from the
    ''' box, so after a rejected index the voltage input follows the last accepted mode.
    ''' </summary>
    Private Sub ComboBox_AVC_Mode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_AVC_Mode.SelectedIndexChanged
        Save_Config_ComboBox(ComboBox_AVC_Mode, Config_Data(4), 4)
        ' AVC mode 0 is off, and the nominal voltage is then not used.
        NumericUpDown_AVC_Nominal_Voltage.Enabled = Config_Data(4) <> 0
    End Sub
    ''' <summary>
    ''' The analog function lists, positions 5 to 8, take indexes 0 to 2.
    ''' </summary>
    Private Sub ComboBox_Analog_In1_Function_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Analog_In1_Function.SelectedIndexChanged
        Save_Config_ComboBox(ComboBox_Analog_In1_Function, Config_Data(5), 5)
    End Sub
    Private Sub ComboBox_Analog_In2_Function_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Analog_In2_Function.SelectedIndexChanged
        Save_Config_ComboBox(ComboBox_Analog_In2_Function, Config_Data(6), 6)
    End Sub
    Private Sub ComboBox_Analog_Out1_Function_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Analog_Out1_Function.SelectedIndexChanged
        Save_Config_ComboBox(ComboBox_Analog_Out1_Function, Config_Data(7), 7)
    End Sub
    Private Sub ComboBox_Analog_Out2_Function_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Analog_Out2_Function.SelectedIndexChanged
        Save_Config_ComboBox(ComboBox_Analog_Out2_Function, Config_Data(8), 8)
    End Sub
    ''' <summary>
    ''' The analog unit lists, positions 9 to 12, take 0 or 1.
    ''' </summary>
    Private Sub ComboBox_Analog_Input1_Unit_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Analog_Input1_Unit.SelectedIndexChanged
        Save_Config_ComboBox(ComboBox_Analog_Input1_Unit, Config_Data(9), 9)
    End Sub
    Private Sub ComboBox_Analog_Input2_Unit_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Analog_Input2_Unit.SelectedIndexChanged
        Save_Config_ComboBox(ComboBox_Analog_Input2_Unit, Config_Data(10), 10)
    End Sub
    Private Sub ComboBox_Analog_Output1_Unit_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Analog_Output1_Unit.SelectedIndexChanged
        Save_Config_ComboBox(ComboBox_Analog_Output1_Unit, Config_Data(11), 11)
    End Sub
    Private Sub ComboBox_Analog_Output2_Unit_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Analog_Output2_Unit.SelectedIndexChanged
        Save_Config_ComboBox(ComboBox_Analog_Output2_Unit, Config_Data(12), 12)
    End Sub
    Private Sub ComboBox_Communication_Mode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Communication_Mode.SelectedIndexChanged
        Save_Config_ComboBox(ComboBox_Communication_Mode, Config_Data(13), 13)
    End Sub
    ''' <summary>
    ''' Current feedback and force units, positions 14 and 15, take 0 to 2.
    ''' </summary>
    Private Sub ComboBox_Current_Feedback_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Current_Feedback.SelectedIndexChanged
        Save_Config_ComboBox(ComboBox_Current_Feedback, Config_Data(14), 14)
    End Sub
    Private Sub ComboBox_Force_Units_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Force_Units.SelectedIndexChanged
        Save_Config_ComboBox(ComboBox_Force_Units, Config_Data(15), 15)
    End Sub
    Private Sub ComboBox_Half_Cycle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Half_Cycle.SelectedIndexChanged
        Save_Config_ComboBox(ComboBox_Half_Cycle, Config_Data(16), 16)
    End Sub
    Private Sub ComboBox_On_Fault_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_On_Fault.SelectedIndexChanged
        Save_Config_ComboBox(ComboBox_On_Fault, Config_Data(17), 17)
    End Sub
    Private Sub ComboBox_Pressure_Control_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Pressure_Control.SelectedIndexChanged
        Save_Config_ComboBox(ComboBox_Pressure_Control, Config_Data(18), 18)
    End Sub
    Private Sub ComboBox_Schedule_Select_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Schedule_Select.SelectedIndexChanged
        Save_Config_ComboBox(ComboBox_Schedule_Select, Config_Data(19), 19)
    End Sub
    Private Sub ComboBox_Sequencer_SW_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Sequencer_SW.SelectedIndexChanged
        Save_Config_ComboBox(ComboBox_Sequencer_SW, Config_Data(20), 20)
    End Sub
    ''' <summary>
    ''' Each numeric handler saves its box into the matching word. These handlers also run when a
    ''' load changes Value, so a load writes the shown value back, including a max shown in place of
    ''' an out-of-range word.
    ''' </summary>
    Private Sub NumericUpDown_AVC_Nominal_Voltage_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_AVC_Nominal_Voltage.ValueChanged
        Save_Config_NumericUpDown(NumericUpDown_AVC_Nominal_Voltage, Config_Data(21), 21)
    End Sub
    ''' <summary>
    ''' Background pressure, position 22, takes 0 to 99, as do positions 23 to 30 and 32.
    ''' </summary>
    Private Sub NumericUpDown_Background_Pressure_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Background_Pressure.ValueChanged
        Save_Config_NumericUpDown(NumericUpDown_Background_Pressure, Config_Data(22), 22)
    End Sub
    Private Sub NumericUpDown_Blanking_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Blanking.ValueChanged
        Save_Config_NumericUpDown(NumericUpDown_Blanking, Config_Data(23), 23)
    End Sub
    Private Sub NumericUpDown_Coil_Sensitivity_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Coil_Sensitivity.ValueChanged
        Save_Config_NumericUpDown(NumericUpDown_Coil_Sensitivity, Config_Data(24), 24)
    End Sub
    Private Sub NumericUpDown_Contactor_Off_Delay_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Contactor_Off_Delay.ValueChanged
        Save_Config_NumericUpDown(NumericUpDown_Contactor_Off_Delay, Config_Data(25), 25)
    End Sub
    Private Sub NumericUpDown_Control_ID_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Control_ID.ValueChanged
        Save_Config_NumericUpDown(NumericUpDown_Control_ID, Config_Data(26), 26)
    End Sub
    Private Sub NumericUpDown_Cyclinder_Diameter_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Cyclinder_Diameter.ValueChanged
        Save_Config_NumericUpDown(NumericUpDown_Cyclinder_Diameter, Config_Data(27), 27)
    End Sub
    Private Sub NumericUpDown_Display_Return_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Display_Return.ValueChanged
        Save_Config_NumericUpDown(NumericUpDown_Display_Return, Config_Data(28), 28)
    End Sub
    Private Sub NumericUpDown_Heat_Offset_Limit_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Heat_Offset_Limit.ValueChanged
        Save_Config_NumericUpDown(NumericUpDown_Heat_Offset_Limit, Config_Data(29), 29)
    End Sub
    ''' <summary>
    ''' The sensitivity box is disabled while the line voltage monitor is off, but Load_Config_Page
    ''' still loads its word, and a load that changes it still saves it here.
    ''' </summary>
    Private Sub NumericUpDown_Line_Voltage_Sensitivity_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Line_Voltage_Sensitivity.ValueChanged
        Save_Config_NumericUpDown(NumericUpDown_Line_Voltage_Sensitivity, Config_Data(30), 30)
    End Sub
    ''' <summary>
    ''' Max current goes through Save_Config_Current: 25.5 entered checks and stores 2550, within
    ''' position 31's range of 0 to 9999.
    ''' </summary>
    Private Sub NumericUpDown_Max_Current_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Max_Current.ValueChanged
        Save_Config_Current(NumericUpDown_Max_Current, Config_Data(31), 31)
    End Sub
    Private Sub NumericUpDown_Power_Factor_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Power_Factor.ValueChanged
        Save_Config_NumericUpDown(NumericUpDown_Power_Factor, Config_Data(32), 32)
    End Sub
    ''' <summary>
    ''' Turns ratio, position 33, takes 0 to 999.
    ''' </summary>
    Private Sub NumericUpDown_Turns_Ratio_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Turns_Ratio.ValueChanged
        Save_Config_NumericUpDown(NumericUpDown_Turns_Ratio, Config_Data(33), 33)
    End Sub
    Private Sub NumericUpDown_Use_Schedule_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Use_Schedule.ValueChanged
        Save_Config_NumericUpDown(NumericUpDown_Use_Schedule, Config_Data(34), 34)
    End Sub
    ''' <summary>
    ''' Voltage high and low, positions 35 and 36, take 0 to 999 each.
    ''' </summary>
    Private Sub NumericUpDown_Voltage_High_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Voltage_High.ValueChanged
        Save_Config_NumericUpDown(NumericUpDown_Voltage_High, Config_Data(35), 35)
    End Sub
    Private Sub NumericUpDown_Voltage_Low_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Voltage_Low.ValueChanged
        Save_Config_NumericUpDown(NumericUpDown_Voltage_Low, Config_Data(36), 36)
    End Sub
    ''' <summary>
    ''' Part and weld count limits, positions 37 and 38, take 0 to 9999.
    ''' </summary>
    Private Sub NumericUpDown_Max_Part_Count_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Max_Part_Count.ValueChanged
        Save_Config_NumericUpDown(NumericUpDown_Max_Part_Count, Config_Data(37), 37)
    End Sub
    Private Sub NumericUpDown_Max_Weld_Count_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Max_Weld_Count.ValueChanged
        Save_Config_NumericUpDown(NumericUpDown_Max_Weld_Count, Config_Data(38), 38)
    End Sub
    ''' <summary>
    ''' Calibration forces, at positions 39, 41, 43 and 45, take 0 to 99 with no offset.
    ''' </summary>
    Private Sub NumericUpDown_IPC_PT1_Force_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_IPC_PT1_Force.ValueChanged
        Save_Config_NumericUpDown(NumericUpDown_IPC_PT1_Force, Config_Data(39), 39)
    End Sub
    ''' <summary>
    ''' Calibration currents are stored in hundredths, so 99.99 entered stores 9999, the top of the
    ''' range.
    ''' </summary>
    Private Sub NumericUpDown_IPC_PT1_Current_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_IPC_PT1_Current.ValueChanged
        Save_Config_Current(NumericUpDown_IPC_PT1_Current, Config_Data(40), 40)
    End Sub
    Private Sub NumericUpDown_IPC_PT2_Force_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_IPC_PT2_Force.ValueChanged
        Save_Config_NumericUpDown(NumericUpDown_IPC_PT2_Force, Config_Data(41), 41)
    End Sub
    Private Sub NumericUpDown_IPC_PT2_Current_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_IPC_PT2_Current.ValueChanged
        Save_Config_Current(NumericUpDown_IPC_PT2_Current, Config_Data(42), 42)
    End Sub
    Private Sub NumericUpDown_IPS_PT1_Force_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_IPS_PT1_Force.ValueChanged
        Save_Config_NumericUpDown(NumericUpDown_IPS_PT1_Force, Config_Data(43), 43)
    End Sub
    Private Sub NumericUpDown_IPS_PT1_Current_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_IPS_PT1_Current.ValueChanged
        Save_Config_Current(NumericUpDown_IPS_PT1_Current, Config_Data(44), 44)
    End Sub
    Private Sub NumericUpDown_IPS_PT2_Force_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_IPS_PT2_Force.ValueChanged
        Save_Config_NumericUpDown(NumericUpDown_IPS_PT2_Force, Config_Data(45), 45)
    End Sub
    ''' <summary>
    ''' Position 46 is the last calibration word and the highest index Config_Data holds.
    ''' </summary>
    Private Sub NumericUpDown_IPS_PT2_Current_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_IPS_PT2_Current.ValueChanged
        Save_Config_Current(NumericUpDown_IPS_PT2_Current, Config_Data(46), 46)
    End Sub
#End Region
End Class
