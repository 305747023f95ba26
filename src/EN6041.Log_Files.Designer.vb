Partial Class EN6041
    Inherits System.Windows.Forms.Form

    Friend WithEvents SaveFileDialog_Weld_Log As System.Windows.Forms.SaveFileDialog
    Friend WithEvents GroupBox_Weld_Log_File As System.Windows.Forms.GroupBox
    Friend WithEvents Label_Weld_log_File_Name As System.Windows.Forms.Label
    Friend WithEvents TextBox_Weld_Log_File As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox_Error_Log_File As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_Error_Log_File As System.Windows.Forms.TextBox
    Friend WithEvents Button_Error_Log_File As System.Windows.Forms.Button
    Friend WithEvents Label_Error_Log_File As System.Windows.Forms.Label
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SaveFileDialog_Error_Log As System.Windows.Forms.SaveFileDialog
    Friend WithEvents TabPage_Start As System.Windows.Forms.TabPage
    Friend WithEvents LinkLabel_Open_File As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel_New_File As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel_Upload As System.Windows.Forms.LinkLabel
    Public WithEvents LinkLabel_Config_Communication As System.Windows.Forms.LinkLabel
    Friend WithEvents Label_Welcome As System.Windows.Forms.Label
    Friend WithEvents Label_What_to_do As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton_New As System.Windows.Forms.ToolStripButton
    Friend WithEvents ComboBox_Resource32 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Resource31 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Resource30 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Resource29 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Resource28 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Resource27 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Resource26 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Resource25 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Resource24 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Resource23 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Resource22 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Resource21 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Resource20 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Resource19 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Resource18 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Resource16 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Resource15 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Resource14 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Resource13 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Resource12 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Resource11 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Resource10 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Resource09 As System.Windows.Forms.ComboBox
End Class
