<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmPartyMaster
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The designer leaves components as Nothing when no component on the form needed one. When
        ' disposing is False the call comes from the finalizer, where other managed objects may
        ' already be gone, so they are not touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs whether or not components exists, so the form's own handle and child controls
        ' are always released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LblOwnIDNo As System.Windows.Forms.Label
    Friend WithEvents TxtOwnIdNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtOwnIDsFormNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtIDsFormNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents CmbGSTRegType As System.Windows.Forms.ComboBox
    Friend WithEvents LblGSTRegType As System.Windows.Forms.Label
    Friend WithEvents LblGSTIN As System.Windows.Forms.Label
    Friend WithEvents TxtGSTIN As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents CmbGSTINParty As System.Windows.Forms.ComboBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    ''' <summary>
    ''' Unlike the other entry fields this is a RichTextBox. It keeps formatting in Rtf as well as
    ''' plain Text, and reading only Text drops that formatting.
    ''' </summary>
    Friend WithEvents TxtPOSInvoiceHeader As System.Windows.Forms.RichTextBox
    Friend WithEvents ChkBxGSTRegDt As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A DateTimePicker always holds a date and cannot be left blank. The checkbox above is the
    ''' only shown control here that can express a registration date that is not set.
    ''' </summary>
    Friend WithEvents DTPGSTRegDt As System.Windows.Forms.DateTimePicker

    '------Private Variable for Grid Navigation Start----
    Dim Sv_TblNm As String = "M_LedgerMaster"
    ''' <summary>
    ''' These names are plain strings and nothing here checks them. Renaming a table or field means
    ''' changing the matching string by hand.
    ''' </summary>
    Dim Sv_TempTblNm As String = "TempLedgerMaster"
    Dim Sv_DisFld As String = "PartyName"
    Dim Sv_ValFld As String = "PartyCode"
    Dim Sv_ValFld2 As String = "PCode"
    Dim i As Integer
    ''' <summary>
    ''' Like i, this starts at 0, the default for an Integer field, until code assigns it.
    ''' </summary>
    Dim Flag As Integer
    '------Private Variable for Grid Navigation End----

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

End Class
