' Stands in for the DevComponents DotNetBar library, holding only what POS VelraTec uses of it: the
' form base class Office2007Form (its forms use only plain Form members) and StyleManager.Style,
' which the forms set to 0. No other name is defined here, since the files that import
' DevComponents.DotNetBar use Label, Button, TextBox ... unqualified.
Namespace DevComponents.DotNetBar

    Public Class Office2007Form
        Inherits System.Windows.Forms.Form

        Public Sub New()
            MyBase.New()
        End Sub
    End Class

    ' The code assigns only 0 (ModuleFun.StyleType, a Byte).
    Public Enum eStyle
        Standard
    End Enum

    Public Class StyleManager
        Inherits System.ComponentModel.Component

        ' One colour scheme for the whole program; the plain forms here have none to repaint.
        Public Shared Property Style As eStyle
    End Class

End Namespace
