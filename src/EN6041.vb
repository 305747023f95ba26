' Declares the controls and private state of the EN6041 Windows Form, as one part of a partial
' class that is marked as designer generated. The controls are labels, text boxes, combo boxes,
' group boxes, panels, numbered sequencer output and flag buttons, and log recording controls.
' Each control field is Friend WithEvents, so code in the same assembly can reach it and Handles
' clauses bind its events. Every reference field starts as Nothing, and the Boolean starts as
' False, until code assigns them.
Imports System.ComponentModel.Design.ObjectSelectorEditor
Imports System.Threading
Imports Microsoft.VisualBasic.PowerPacks

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class EN6041
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because the field is WithEvents, assigning a new control to it unhooks any Handles-bound
    ''' handlers from the old instance and hooks them to the new one, so the field must hold the
    ''' live control for its events to arrive.
    ''' </summary>
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents GroupBox_Current_Offset As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Both Count_Done text boxes are plain TextBox controls, so any count shown in them is a
    ''' string and must be parsed before it is used as a number.
    ''' </summary>
    Friend WithEvents TextBox_Part_Counter_Count_Done As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Stepper_Count_Done As System.Windows.Forms.TextBox
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents Label283 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Each analog channel has its own function combo box, so In1, In2, Out1 and Out2 are read and
    ''' set independently.
    ''' </summary>
    Friend WithEvents ComboBox_Analog_In1_Function As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Analog_In2_Function As System.Windows.Forms.ComboBox
    Friend WithEvents Label284 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Analog_Out2_Function As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Analog_Out1_Function As System.Windows.Forms.ComboBox
    Friend WithEvents Label287 As System.Windows.Forms.Label
    Friend WithEvents Label285 As System.Windows.Forms.Label
    Friend WithEvents Label205 As System.Windows.Forms.Label
    ''' <summary>
    ''' The sequencer output buttons are declared out of numeric order, so code that walks them must
    ''' go by the number in each name rather than by declaration order.
    ''' </summary>
    Friend WithEvents Button_Sequencer_Output01 As System.Windows.Forms.Button
    Friend WithEvents Label192 As System.Windows.Forms.Label
    Friend WithEvents Button_Sequencer_Output29 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Output02 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Output28 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Output03 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Output27 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Output04 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Output26 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Output05 As System.Windows.Forms.Button
    Friend WithEvents Label193 As System.Windows.Forms.Label
    Friend WithEvents Button_Sequencer_Output17 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Output06 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Output31 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Output07 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Output30 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Output08 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Output25 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Output09 As System.Windows.Forms.Button
    Friend WithEvents Label195 As System.Windows.Forms.Label
    Friend WithEvents Button_Sequencer_Output19 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Output14 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Output18 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Output15 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Output20 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Output24 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Output21 As System.Windows.Forms.Button
    Friend WithEvents Label196 As System.Windows.Forms.Label
    Friend WithEvents Button_Sequencer_Output32 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Output12 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Output11 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Output13 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Output10 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Output16 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Output22 As System.Windows.Forms.Button
    ''' <summary>
    ''' The flag buttons follow the same numbered naming as the output buttons, so per-number code
    ''' can be written in the same way for both sets.
    ''' </summary>
    Friend WithEvents GroupBox_Sequencer_Flag As System.Windows.Forms.GroupBox
    Friend WithEvents Button_Sequencer_Flag01 As System.Windows.Forms.Button
    Friend WithEvents Label197 As System.Windows.Forms.Label
    Friend WithEvents Button_Sequencer_Flag29 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Flag02 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Flag28 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Flag03 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Flag27 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Flag04 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Flag26 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Flag05 As System.Windows.Forms.Button
    Friend WithEvents Label198 As System.Windows.Forms.Label
    Friend WithEvents Button_Sequencer_Flag17 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Flag06 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Flag31 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Flag07 As System.Windows.Forms.Button
    Friend WithEvents Button_Sequencer_Flag30 As System.Windows.Forms.Button
    ''' <summary>
    ''' The two radio buttons choose what happens when the log is full, either rewriting or
    ''' stopping, while the check box turns recording mode on or off on its own.
    ''' </summary>
    Friend WithEvents RadioButton_Log_Rewrite_When_Full As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Log_Stop_When_Full As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox_Log_Recording_Mode_Enable As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' A Dim at class level declares a private instance field, so every method on this form that
    ''' counts with it shares one variable, and a loop that calls another such loop has its count
    ''' changed underneath it.
    ''' </summary>
    Dim i As Integer 'for counting loops

    ''' <summary>
    ''' This is a private per-form flag that starts as False, and it is the one Boolean state field
    ''' declared here.
    ''' </summary>
    Private Wait_Read As Boolean

    ''' <summary>
    ''' Two fields of the same dialog type are declared, so each is a separate reference, and one
    ''' can be Nothing while the other is set.
    ''' </summary>
    Private Stepper_Preset_Dialog As Dialog_Stepper_Preset
    Private Dialog_Stepper_Preset As Dialog_Stepper_Preset
    Private Dialog_Upload As Dialog_Upload
    Private Dialog_Set_Communication As Dialog_Set_Communication
    Private dialog_Reset_Counter As Dialog_Reset_Counter
    Private Dialog_Set_Noweld As Dialog_Set_Noweld
    ''' <summary>
    ''' These combo boxes are private and are kept apart from the designer's Friend control list.
    ''' WithEvents still lets Handles clauses on them take effect once a ComboBox is assigned.
    ''' </summary>
    Private WithEvents Combobox_Sequencer As ComboBox
    Private WithEvents Combobox_PO_Map As ComboBox
    ''' <summary>
    ''' Like the other dialog fields, this one stays Nothing until a dialog instance is assigned, so
    ''' using it before then throws a NullReferenceException.
    ''' </summary>
    Private Dialog_Time_Date As Dialog_Time_Date

End Class
