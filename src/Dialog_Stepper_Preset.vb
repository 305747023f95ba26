''' <summary>
''' Declares a Windows Forms form class that adds no members to Form.
''' </summary>
Public Class Dialog_Stepper_Preset
    Inherits System.Windows.Forms.Form

End Class
