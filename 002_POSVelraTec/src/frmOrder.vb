''' <summary>
''' Party order entry. The program only declares ModuleFun.ObjOrder of this type and compares the
''' active window's name with "frmorder"; nothing opens it.
''' </summary>
Partial Public Class frmOrder
    Inherits DevComponents.DotNetBar.Office2007Form

End Class
