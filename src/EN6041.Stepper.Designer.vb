Partial Class EN6041
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label154 As System.Windows.Forms.Label
    Friend WithEvents Label164 As System.Windows.Forms.Label
    Friend WithEvents Label165 As System.Windows.Forms.Label
    Friend WithEvents Label166 As System.Windows.Forms.Label
    Friend WithEvents Label159 As System.Windows.Forms.Label
    Friend WithEvents Label160 As System.Windows.Forms.Label
    Friend WithEvents Label161 As System.Windows.Forms.Label
    Friend WithEvents Label162 As System.Windows.Forms.Label
    Friend WithEvents Label157 As System.Windows.Forms.Label
    Friend WithEvents Label158 As System.Windows.Forms.Label
    Friend WithEvents Label156 As System.Windows.Forms.Label
    Friend WithEvents Label155 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_Stepper_Count0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Stepper_Count4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Stepper_Count3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Stepper_Count2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Stepper_Count1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Stepper_Current9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Stepper_Current8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Stepper_Current7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Stepper_Current6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Stepper_Current5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Stepper_Current4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Stepper_Current3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Stepper_Current2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Stepper_Current1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Stepper_Current0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Stepper_Heat9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Stepper_Heat8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Stepper_Heat7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Stepper_Heat6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Stepper_Heat5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Stepper_Heat4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Stepper_Heat3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Stepper_Heat2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Stepper_Heat1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Stepper_Heat0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Stepper_Count9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Stepper_Count8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Stepper_Count7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Stepper_Count6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Stepper_Count5 As System.Windows.Forms.NumericUpDown
End Class
