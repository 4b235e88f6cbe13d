<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmMDINew
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Field initializers such as objDMenu and MyDs run before this body. Every WithEvents control
    ''' below is Nothing until InitializeComponent runs, so no statement using a control may go
    ''' above this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Dispose(False) comes from the finalizer, where other managed objects may already be
        ' finalized, so the container is released only on an explicit Dispose. The container stays
        ' Nothing when the designer had no components to track.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This must run on both paths and after the container is released, so the base form frees
        ' its window handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LblLastGenBillDtl As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblPVWalletBalance As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread. Its handler can touch labels directly,
    ''' but it stops firing while that thread is busy.
    ''' </summary>
    Friend WithEvents TmrAutoLogOut As System.Windows.Forms.Timer

    ''' <summary>
    ''' The explicit zero is the default an Integer would take anyway.
    ''' </summary>
    Dim CountIsCall_ As Integer = 0 'Use for check that edit and new buttons shouls
    ''' <summary>
    ''' This starts at 0, the same value as an explicit zero.
    ''' </summary>
    Dim Grid_ActvRw As Integer 'Use for set active row on grid
    Dim Grid_ActvClm As Integer 'use for set active column on grid
    ''' <summary>
    ''' This is created with each form instance. If its constructor throws, the form cannot be
    ''' created.
    ''' </summary>
    Dim objDMenu As New dynamicMenu.cls_DynamicMenu
    Dim OpenFormName_ As String 'Use for open form from grid
    Dim ActvFrms_TblNm_ As String 'Use for store active from table name
    Dim ActvFrms_DisFld_ As String 'Use for Store active diplay field name
    Dim ActvFrms_ValFld_ As String 'Use for Store active value field name
    Dim GridActv_DataClm_ As String 'Use for store data clm name
    Dim Top_Record As String 'Use for store x records
    ''' <summary>
    ''' The other String fields start as Nothing. This one starts empty, so calling its members
    ''' before a file is chosen does not throw.
    ''' </summary>
    Dim SaveFilePath As String = ""
    ''' <summary>
    ''' VB bounds are inclusive, so this holds six slots, indices 0 to 5. Writing index 6 throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Dim LoadCmb As String 'Use for load cmb
    ''' <summary>
    ''' This stays Nothing until assigned, so members must not be called on it before then.
    ''' </summary>
    Dim Obj_ActvFormName_ As Form
    Dim Rpt_ParaString As String
    ''' <summary>
    ''' This DataSet belongs to this form instance. Refilling it without clearing adds to any tables
    ''' it already holds.
    ''' </summary>
    Dim MyDs As New DataSet
    ''' <summary>
    ''' This stays Nothing until a grid is assigned to it.
    ''' </summary>
    Dim Active_FormGrnName As FlexCell.Grid

    ''' <summary>
    ''' An Integer field starts at 0 without an initializer.
    ''' </summary>
    Dim Count_LogoutTick As Integer

End Class
