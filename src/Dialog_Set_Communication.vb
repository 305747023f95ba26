''' <summary>
''' Declares a Windows Forms form class that adds no members to Form.
''' </summary>
Public Class Dialog_Set_Communication
    Inherits System.Windows.Forms.Form

End Class
