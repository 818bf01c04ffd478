' Stand-in for Microsoft.VisualBasic.PowerPacks, which is not to be had here: only the two types
' that Form1's declarations name. No code creates or calls them, so they hold nothing.
Namespace Global.Microsoft.VisualBasic.PowerPacks

    Public Class ShapeContainer
    End Class

    Public Class LineShape
    End Class

End Namespace
