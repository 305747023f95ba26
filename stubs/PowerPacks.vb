' Stand-in for Microsoft.VisualBasic.PowerPacks, which is not to be had here. The form only
' declares fields of these types and calls none of their members, so the types are empty.
Namespace Microsoft.VisualBasic.PowerPacks
    Public Class ShapeContainer
    End Class
    Public Class RectangleShape
    End Class
    Public Class OvalShape
    End Class
    Public Class LineShape
    End Class
    Namespace Printing
        Public Class PrintForm
        End Class
    End Namespace
End Namespace
