Partial Class EN6041
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates the window: TabControl1 with the pages that hold jobs, and on each page the
    ''' controls that the code reads or handles.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Text = "BRITENIA - EN6041 welding control setup"
        Me.ClientSize = New Size(1024, 720)
        TabControl1 = New TabControl With {.Dock = DockStyle.Fill}
        TabPage_Schedule = New TabPage("Schedule")
        TabPage_Event = New TabPage("Event")
        TabPage_Counter = New TabPage("Counter")
        TabPage_Stepper = New TabPage("Stepper")
        TabPage_Config = New TabPage("Config")
        TabPage_IO_Map = New TabPage("IO map") With {.AutoScroll = True}
        TabPage_Calibration = New TabPage("Calibration")
        TabControl1.TabPages.AddRange({TabPage_Schedule, TabPage_Event, TabPage_Counter, TabPage_Stepper, TabPage_Config, TabPage_IO_Map, TabPage_Calibration})
        Controls.Add(TabControl1)

        'Schedule
        NumericUpDown_Schedule_Number = Place(Of NumericUpDown)(TabPage_Schedule, "Schedule", 0, 0, Maximum:=99)
        NumericUpDown_Squeeze_Time = Place(Of NumericUpDown)(TabPage_Schedule, "Squeeze (cycles)", 0, 1)
        NumericUpDown_Weld1_Time = Place(Of NumericUpDown)(TabPage_Schedule, "Weld 1 (cycles)", 0, 2)
        NumericUpDown_Weld1_Heat = Place(Of NumericUpDown)(TabPage_Schedule, "Weld 1 heat (%)", 0, 3)
        NumericUpDown_Weld1_Current = Place(Of NumericUpDown)(TabPage_Schedule, "Weld 1 current (kA)", 0, 4, Places:=2)
        NumericUpDown_Cool1_Time = Place(Of NumericUpDown)(TabPage_Schedule, "Cool 1 (cycles)", 0, 5)
        NumericUpDown_Slope_Time = Place(Of NumericUpDown)(TabPage_Schedule, "Slope (cycles)", 0, 6)
        NumericUpDown_Weld2_time = Place(Of NumericUpDown)(TabPage_Schedule, "Weld 2 (cycles)", 0, 7)
        NumericUpDown_Weld2_Heat = Place(Of NumericUpDown)(TabPage_Schedule, "Weld 2 heat (%)", 0, 8)
        NumericUpDown_Weld2_Current = Place(Of NumericUpDown)(TabPage_Schedule, "Weld 2 current (kA)", 0, 9, Places:=2)
        NumericUpDown_Cool2_Time = Place(Of NumericUpDown)(TabPage_Schedule, "Cool 2 (cycles)", 0, 10)
        NumericUpDown_Hold_Time = Place(Of NumericUpDown)(TabPage_Schedule, "Hold (cycles)", 0, 11)
        NumericUpDown_Off_Time = Place(Of NumericUpDown)(TabPage_Schedule, "Off (cycles)", 0, 12)
        NumericUpDown_Impulse = Place(Of NumericUpDown)(TabPage_Schedule, "Impulses", 0, 13)
        ComboBox_Cycle_Mode = Place(Of ComboBox)(TabPage_Schedule, "Cycle mode", 0, 14, Items:="Single|Repeat|Chained|Successive")
        NumericUpDown_Current_Offset = Place(Of NumericUpDown)(TabPage_Schedule, "Current offset", 0, 15, Minimum:=-100)
        CheckBox_Current_Offset_All = Place(Of CheckBox)(TabPage_Schedule, "Offset for all schedules", 0, 16)
        NumericUpDown_Contactor_Number = Place(Of NumericUpDown)(TabPage_Schedule, "Contactor", 0, 17)
        GroupBox1 = Place(Of GroupBox)(TabPage_Schedule, "Weld 1", 1, 0)
        RadioButton_Weld1_PW = Place(Of RadioButton)(GroupBox1, "PW (heat)", 0, 0)
        RadioButton_Weld1_CC = Place(Of RadioButton)(GroupBox1, "CC (current)", 0, 1)
        GroupBox2 = Place(Of GroupBox)(TabPage_Schedule, "Weld 2", 1, 4)
        RadioButton_Weld2_PW = Place(Of RadioButton)(GroupBox2, "PW (heat)", 0, 0)
        RadioButton_Weld2_CC = Place(Of RadioButton)(GroupBox2, "CC (current)", 0, 1)
        CheckBox_Current1_Monitor = Place(Of CheckBox)(TabPage_Schedule, "Current 1 monitor", 1, 8)
        NumericUpDown_Weld1_High = Place(Of NumericUpDown)(TabPage_Schedule, "Current 1 high (kA)", 1, 9, Places:=2)
        NumericUpDown_Weld1_Low = Place(Of NumericUpDown)(TabPage_Schedule, "Current 1 low (kA)", 1, 10, Places:=2)
        CheckBox_Current1_Pre_Limit = Place(Of CheckBox)(TabPage_Schedule, "Current 1 pre-limit", 1, 11)
        NumericUpDown_Current1_Pre_Limit = Place(Of NumericUpDown)(TabPage_Schedule, "Pre-limit 1 (kA)", 1, 12, Places:=2)
        CheckBox_Weld2_Monitor = Place(Of CheckBox)(TabPage_Schedule, "Current 2 monitor", 1, 13)
        NumericUpDown_Weld2_High = Place(Of NumericUpDown)(TabPage_Schedule, "Current 2 high (kA)", 1, 14, Places:=2)
        NumericUpDown_Weld2_Low = Place(Of NumericUpDown)(TabPage_Schedule, "Current 2 low (kA)", 1, 15, Places:=2)
        CheckBox_Current2_Pre_Limit = Place(Of CheckBox)(TabPage_Schedule, "Current 2 pre-limit", 1, 16)
        NumericUpDown_Current2_Pre_Limit = Place(Of NumericUpDown)(TabPage_Schedule, "Pre-limit 2 (kA)", 1, 17, Places:=2)
        CheckBox_PW1_Monitor = Place(Of CheckBox)(TabPage_Schedule, "PW 1 monitor", 2, 0)
        NumericUpDown_W1_PW_High = Place(Of NumericUpDown)(TabPage_Schedule, "PW 1 high", 2, 1)
        NumericUpDown_W1_PW_Low = Place(Of NumericUpDown)(TabPage_Schedule, "PW 1 low", 2, 2)
        CheckBox_PW2_Monitor = Place(Of CheckBox)(TabPage_Schedule, "PW 2 monitor", 2, 3)
        NumericUpDown_W2_PW_High = Place(Of NumericUpDown)(TabPage_Schedule, "PW 2 high", 2, 4)
        NumericUpDown_W2_PW_Low = Place(Of NumericUpDown)(TabPage_Schedule, "PW 2 low", 2, 5)
        CheckBox_Force_Monitor = Place(Of CheckBox)(TabPage_Schedule, "Force monitor", 2, 6)
        NumericUpDown_PV_High = Place(Of NumericUpDown)(TabPage_Schedule, "Force high", 2, 7, Maximum:=1000)
        NumericUpDown_PV_Low = Place(Of NumericUpDown)(TabPage_Schedule, "Force low", 2, 8, Maximum:=1000)
        CheckBox_Force_Pre_Limit = Place(Of CheckBox)(TabPage_Schedule, "Force pre-limit", 2, 9)
        NumericUpDown_Force_Pre_Limit = Place(Of NumericUpDown)(TabPage_Schedule, "Pre-limit force", 2, 10, Maximum:=1000)
        NumericUpDown_PV_Pressure = Place(Of NumericUpDown)(TabPage_Schedule, "PV pressure (force)", 2, 11, Maximum:=1000)
        ComboBox_Psense = Place(Of ComboBox)(TabPage_Schedule, "PSense", 2, 12, Items:="Off|Switch|Sensor|Switch and sensor")
        NumericUpDown_PV_Trigger = Place(Of NumericUpDown)(TabPage_Schedule, "PV trigger (force)", 2, 13, Maximum:=1000)
        CheckBox_Valve1 = Place(Of CheckBox)(TabPage_Schedule, "Valve 1", 3, 0)
        CheckBox_Valve2 = Place(Of CheckBox)(TabPage_Schedule, "Valve 2", 3, 1)
        CheckBox_Valve3 = Place(Of CheckBox)(TabPage_Schedule, "Valve 3", 3, 2)
        CheckBox_Valve4 = Place(Of CheckBox)(TabPage_Schedule, "Valve 4", 3, 3)
        CheckBox_Valve5 = Place(Of CheckBox)(TabPage_Schedule, "Valve 5", 3, 4)
        CheckBox_Valve6 = Place(Of CheckBox)(TabPage_Schedule, "Valve 6", 3, 5)
        CheckBox_Valve7 = Place(Of CheckBox)(TabPage_Schedule, "Valve 7", 3, 6)
        CheckBox_valve8 = Place(Of CheckBox)(TabPage_Schedule, "Valve 8", 3, 7)

        'Event
        NumericUpDown_Event_Schedule = Place(Of NumericUpDown)(TabPage_Event, "Schedule", 0, 0, Maximum:=99)
        ComboBox_Event_Interval0 = Place(Of ComboBox)(TabPage_Event, "Event 1 interval", 0, 2, Items:="Squeeze|Weld 1|Cool 1|Slope|Weld 2|Cool 2|Hold|Off")
        ComboBox_Event_State0 = Place(Of ComboBox)(TabPage_Event, "Event 1 state", 0, 3, Items:="Off|On")
        ComboBox_Event_Channel0 = Place(Of ComboBox)(TabPage_Event, "Event 1 output", 0, 4, Items:="Output 1|Output 2|Output 3|Output 4")
        NumericUpDown_Event_Delay0 = Place(Of NumericUpDown)(TabPage_Event, "Event 1 delay (cycles)", 0, 5)
        ComboBox_Event_Interval1 = Place(Of ComboBox)(TabPage_Event, "Event 2 interval", 1, 2, Items:="Squeeze|Weld 1|Cool 1|Slope|Weld 2|Cool 2|Hold|Off")
        ComboBox_Event_State1 = Place(Of ComboBox)(TabPage_Event, "Event 2 state", 1, 3, Items:="Off|On")
        ComboBox_Event_Channel1 = Place(Of ComboBox)(TabPage_Event, "Event 2 output", 1, 4, Items:="Output 1|Output 2|Output 3|Output 4")
        NumericUpDown_Event_Delay1 = Place(Of NumericUpDown)(TabPage_Event, "Event 2 delay (cycles)", 1, 5)
        ComboBox_Event_Interval2 = Place(Of ComboBox)(TabPage_Event, "Event 3 interval", 2, 2, Items:="Squeeze|Weld 1|Cool 1|Slope|Weld 2|Cool 2|Hold|Off")
        ComboBox_Event_State2 = Place(Of ComboBox)(TabPage_Event, "Event 3 state", 2, 3, Items:="Off|On")
        ComboBox_Event_Channel2 = Place(Of ComboBox)(TabPage_Event, "Event 3 output", 2, 4, Items:="Output 1|Output 2|Output 3|Output 4")
        NumericUpDown_Event_Delay2 = Place(Of NumericUpDown)(TabPage_Event, "Event 3 delay (cycles)", 2, 5)
        ComboBox_Event_Interval3 = Place(Of ComboBox)(TabPage_Event, "Event 4 interval", 3, 2, Items:="Squeeze|Weld 1|Cool 1|Slope|Weld 2|Cool 2|Hold|Off")
        ComboBox_Event_State3 = Place(Of ComboBox)(TabPage_Event, "Event 4 state", 3, 3, Items:="Off|On")
        ComboBox_Event_Channel3 = Place(Of ComboBox)(TabPage_Event, "Event 4 output", 3, 4, Items:="Output 1|Output 2|Output 3|Output 4")
        NumericUpDown_Event_Delay3 = Place(Of NumericUpDown)(TabPage_Event, "Event 4 delay (cycles)", 3, 5)

        'Stepper
        NumericUpDown_Stepper_Count0 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 1 count", 0, 0, Maximum:=10000)
        NumericUpDown_Stepper_Count1 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 2 count", 0, 1, Maximum:=10000)
        NumericUpDown_Stepper_Count2 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 3 count", 0, 2, Maximum:=10000)
        NumericUpDown_Stepper_Count3 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 4 count", 0, 3, Maximum:=10000)
        NumericUpDown_Stepper_Count4 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 5 count", 0, 4, Maximum:=10000)
        NumericUpDown_Stepper_Count5 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 6 count", 0, 5, Maximum:=10000)
        NumericUpDown_Stepper_Count6 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 7 count", 0, 6, Maximum:=10000)
        NumericUpDown_Stepper_Count7 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 8 count", 0, 7, Maximum:=10000)
        NumericUpDown_Stepper_Count8 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 9 count", 0, 8, Maximum:=10000)
        NumericUpDown_Stepper_Count9 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 10 count", 0, 9, Maximum:=10000)
        NumericUpDown_Stepper_Heat0 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 1 heat (%)", 1, 0)
        NumericUpDown_Stepper_Heat1 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 2 heat (%)", 1, 1)
        NumericUpDown_Stepper_Heat2 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 3 heat (%)", 1, 2)
        NumericUpDown_Stepper_Heat3 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 4 heat (%)", 1, 3)
        NumericUpDown_Stepper_Heat4 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 5 heat (%)", 1, 4)
        NumericUpDown_Stepper_Heat5 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 6 heat (%)", 1, 5)
        NumericUpDown_Stepper_Heat6 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 7 heat (%)", 1, 6)
        NumericUpDown_Stepper_Heat7 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 8 heat (%)", 1, 7)
        NumericUpDown_Stepper_Heat8 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 9 heat (%)", 1, 8)
        NumericUpDown_Stepper_Heat9 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 10 heat (%)", 1, 9)
        NumericUpDown_Stepper_Current0 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 1 current (kA)", 2, 0, Places:=2)
        NumericUpDown_Stepper_Current1 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 2 current (kA)", 2, 1, Places:=2)
        NumericUpDown_Stepper_Current2 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 3 current (kA)", 2, 2, Places:=2)
        NumericUpDown_Stepper_Current3 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 4 current (kA)", 2, 3, Places:=2)
        NumericUpDown_Stepper_Current4 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 5 current (kA)", 2, 4, Places:=2)
        NumericUpDown_Stepper_Current5 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 6 current (kA)", 2, 5, Places:=2)
        NumericUpDown_Stepper_Current6 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 7 current (kA)", 2, 6, Places:=2)
        NumericUpDown_Stepper_Current7 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 8 current (kA)", 2, 7, Places:=2)
        NumericUpDown_Stepper_Current8 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 9 current (kA)", 2, 8, Places:=2)
        NumericUpDown_Stepper_Current9 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 10 current (kA)", 2, 9, Places:=2)
        NumericUpDown_Stepper_Force0 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 1 force", 3, 0, Maximum:=1000)
        NumericUpDown_Stepper_Force1 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 2 force", 3, 1, Maximum:=1000)
        NumericUpDown_Stepper_Force2 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 3 force", 3, 2, Maximum:=1000)
        NumericUpDown_Stepper_Force3 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 4 force", 3, 3, Maximum:=1000)
        NumericUpDown_Stepper_Force4 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 5 force", 3, 4, Maximum:=1000)
        NumericUpDown_Stepper_Force5 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 6 force", 3, 5, Maximum:=1000)
        NumericUpDown_Stepper_Force6 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 7 force", 3, 6, Maximum:=1000)
        NumericUpDown_Stepper_Force7 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 8 force", 3, 7, Maximum:=1000)
        NumericUpDown_Stepper_Force8 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 9 force", 3, 8, Maximum:=1000)
        NumericUpDown_Stepper_Force9 = Place(Of NumericUpDown)(TabPage_Stepper, "Step 10 force", 3, 9, Maximum:=1000)
        ComboBox_Stepper_Control = Place(Of ComboBox)(TabPage_Stepper, "Stepper control", 0, 11, Items:="Off|Step|Linear")
        NumericUpDown_Stepper_Prewarm_Count = Place(Of NumericUpDown)(TabPage_Stepper, "Prewarm count", 1, 11)
        TextBox_Stepper_Count_Done = Place(Of TextBox)(TabPage_Stepper, "Count done", 2, 11)
        TextBox_Stepper_Count_Done.ReadOnly = True

        'Config
        ComboBox_2palm_Mode = Place(Of ComboBox)(TabPage_Config, "2-palm mode", 0, 0, Items:="Off|On")
        ComboBox_87_Delay = Place(Of ComboBox)(TabPage_Config, "87 delay", 0, 1, Items:="Off|On")
        ComboBox_Communication_Mode = Place(Of ComboBox)(TabPage_Config, "Communication", 0, 2, Items:="RS-232|RS-485")
        ComboBox_Current_Feedback = Place(Of ComboBox)(TabPage_Config, "Current feedback", 0, 3, Items:="Off|Primary|Secondary")
        ComboBox_Force_Units = Place(Of ComboBox)(TabPage_Config, "Force units", 0, 4, Items:="lb|N|kN")
        ComboBox_Half_Cycle = Place(Of ComboBox)(TabPage_Config, "Half cycle", 0, 5, Items:="Off|On")
        ComboBox_On_Fault = Place(Of ComboBox)(TabPage_Config, "On fault", 0, 6, Items:="Stop|Continue")
        ComboBox_Pressure_Control = Place(Of ComboBox)(TabPage_Config, "Pressure control", 0, 7, Items:="Off|On")
        ComboBox_Schedule_Select = Place(Of ComboBox)(TabPage_Config, "Schedule select", 0, 8, Items:="Keypad|Inputs")
        ComboBox_Sequencer_SW = Place(Of ComboBox)(TabPage_Config, "Sequencer", 0, 9, Items:="Off|On")
        ComboBox_Analog_In1_Function = Place(Of ComboBox)(TabPage_Config, "Analog in 1", 1, 0, Items:="Off|Force|Current")
        ComboBox_Analog_Input1_Unit = Place(Of ComboBox)(TabPage_Config, "Analog in 1 unit", 1, 1, Items:="0-10 V|4-20 mA")
        ComboBox_Analog_In2_Function = Place(Of ComboBox)(TabPage_Config, "Analog in 2", 1, 2, Items:="Off|Force|Current")
        ComboBox_Analog_Input2_Unit = Place(Of ComboBox)(TabPage_Config, "Analog in 2 unit", 1, 3, Items:="0-10 V|4-20 mA")
        ComboBox_Analog_out1_Function = Place(Of ComboBox)(TabPage_Config, "Analog out 1", 1, 4, Items:="Off|Pressure|Current")
        ComboBox_Analog_Output1_Unit = Place(Of ComboBox)(TabPage_Config, "Analog out 1 unit", 1, 5, Items:="0-10 V|4-20 mA")
        ComboBox_Analog_Out2_Function = Place(Of ComboBox)(TabPage_Config, "Analog out 2", 1, 6, Items:="Off|Pressure|Current")
        ComboBox_Analog_Output2_Unit = Place(Of ComboBox)(TabPage_Config, "Analog out 2 unit", 1, 7, Items:="0-10 V|4-20 mA")
        NumericUpDown_Background_Pressure = Place(Of NumericUpDown)(TabPage_Config, "Background pressure", 2, 0)
        NumericUpDown_Blanking = Place(Of NumericUpDown)(TabPage_Config, "Blanking (cycles)", 2, 1)
        NumericUpDown_Coil_Sensitivity = Place(Of NumericUpDown)(TabPage_Config, "Coil sensitivity", 2, 2)
        NumericUpDown_Contactor_Off_Delay = Place(Of NumericUpDown)(TabPage_Config, "Contactor off delay", 2, 3)
        NumericUpDown_Control_ID = Place(Of NumericUpDown)(TabPage_Config, "Control ID", 2, 4)
        NumericUpDown_Cyclinder_Diameter = Place(Of NumericUpDown)(TabPage_Config, "Cylinder diameter", 2, 5)
        NumericUpDown_Display_Return = Place(Of NumericUpDown)(TabPage_Config, "Display return (s)", 2, 6)
        NumericUpDown_Heat_Offset_Limit = Place(Of NumericUpDown)(TabPage_Config, "Heat offset limit", 2, 7)
        NumericUpDown_Max_Current = Place(Of NumericUpDown)(TabPage_Config, "Max current (kA)", 2, 8, Places:=2)
        NumericUpDown_Power_Factor = Place(Of NumericUpDown)(TabPage_Config, "Power factor", 2, 9)
        NumericUpDown_Turns_Ratio = Place(Of NumericUpDown)(TabPage_Config, "Turns ratio", 2, 10, Maximum:=1000)
        NumericUpDown_Use_Schedule = Place(Of NumericUpDown)(TabPage_Config, "Use schedule", 2, 11)
        CheckBox_Line_Voltage_Monitor = Place(Of CheckBox)(TabPage_Config, "Line voltage monitor", 3, 0)
        NumericUpDown_Voltage_High = Place(Of NumericUpDown)(TabPage_Config, "Voltage high (V)", 3, 1, Maximum:=1000)
        NumericUpDown_Voltage_Low = Place(Of NumericUpDown)(TabPage_Config, "Voltage low (V)", 3, 2, Maximum:=1000)
        NumericUpDown_Line_Voltage_Sensitivity = Place(Of NumericUpDown)(TabPage_Config, "Sensitivity", 3, 3)
        ComboBox_AVC_Mode = Place(Of ComboBox)(TabPage_Config, "AVC mode", 3, 5, Items:="Off|On")
        NumericUpDown_AVC_Nominal_Voltage = Place(Of NumericUpDown)(TabPage_Config, "AVC nominal (V)", 3, 6, Maximum:=1000)

        'Counter
        CheckBox_Counter_Enable = Place(Of CheckBox)(TabPage_Counter, "Counter enable", 0, 0)
        NumericUpDown_Max_Part_Count = Place(Of NumericUpDown)(TabPage_Counter, "Max part count", 0, 1, Maximum:=10000)
        NumericUpDown_Max_Weld_Count = Place(Of NumericUpDown)(TabPage_Counter, "Max weld count", 0, 2, Maximum:=10000)

        'Calibration
        NumericUpDown_IPC_PT1_Force = Place(Of NumericUpDown)(TabPage_Calibration, "IPC point 1 force", 0, 0)
        NumericUpDown_IPC_PT1_Current = Place(Of NumericUpDown)(TabPage_Calibration, "IPC point 1 (kA)", 0, 1, Places:=2)
        NumericUpDown_IPC_PT2_Force = Place(Of NumericUpDown)(TabPage_Calibration, "IPC point 2 force", 0, 2)
        NumericUpDown_IPC_PT2_Current = Place(Of NumericUpDown)(TabPage_Calibration, "IPC point 2 (kA)", 0, 3, Places:=2)
        GroupBox11 = Place(Of GroupBox)(TabPage_Calibration, "IPS calibration", 1, 0)
        GroupBox11.Size = New Size(250, 130)
        NumericUpDown_IPS_PT1_Force = Place(Of NumericUpDown)(GroupBox11, "Point 1 force", 0, 0)
        NumericUpDown_IPS_PT1_Current = Place(Of NumericUpDown)(GroupBox11, "Point 1 current (kA)", 0, 1, Places:=2)
        NumericUpDown_IPS_PT2_Force = Place(Of NumericUpDown)(GroupBox11, "Point 2 force", 0, 2)
        NumericUpDown_IPS_PT2_Current = Place(Of NumericUpDown)(GroupBox11, "Point 2 current (kA)", 0, 3, Places:=2)
    End Sub

    ''' <summary>
    ''' Puts a new control on Page at place (Column, Row) of a grid and returns it. A check box,
    ''' radio button or group box shows Caption itself; any other control gets a label with Caption
    ''' on its left. A NumericUpDown takes the range Minimum to Maximum with Places decimals, a
    ''' ComboBox the items in Items, split at "|".
    ''' </summary>
    Private Function Place(Of T As {Control, New})(ByVal Page As Control, ByVal Caption As String, ByVal Column As Integer, ByVal Row As Integer,
                                                   Optional ByVal Maximum As Integer = 100, Optional ByVal Places As Integer = 0,
                                                   Optional ByVal Items As String = "", Optional ByVal Minimum As Integer = 0) As T
        Dim Item As New T
        Dim Item_Object As Object = Item
        Dim Left As Integer = Column * 250 + 8

        If TypeOf Item_Object Is ButtonBase Or TypeOf Item_Object Is GroupBox Then
            Item.Text = Caption
            Item.Width = 230
        Else
            Page.Controls.Add(New Label With {.Text = Caption, .AutoSize = True, .Location = New Point(Left, Row * 26 + 21)})
            Left = Left + 130
            Item.Width = 100
        End If
        Item.Location = New Point(Left, Row * 26 + 18)
        If TypeOf Item_Object Is NumericUpDown Then
            Item_Object.Minimum = Minimum
            Item_Object.Maximum = Maximum
            Item_Object.DecimalPlaces = Places
        ElseIf TypeOf Item_Object Is ComboBox Then
            Item_Object.DropDownStyle = ComboBoxStyle.DropDownList
            Item_Object.Items.AddRange(Items.Split("|"c))
        End If
        Page.Controls.Add(Item)
        Return Item
    End Function
End Class
