Imports System.Drawing.Imaging
Partial Public Class EN6041
    Inherits System.Windows.Forms.Form

End Class
