Namespace dynamicMenu
    ''' <summary>
    ''' FrmMDINew keeps one of these (objDMenu) and uses none of its members. The database menu
    ''' itself is built by ModuleFun.MasteRMenus.
    ''' </summary>
    Public Class cls_DynamicMenu
    End Class
End Namespace
