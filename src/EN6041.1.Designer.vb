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
    End Sub
End Class
