' Declares the controls of a WinForms dialog derived from a DotNetBar Office2007Form: text boxes
' for party, supplier, reference and invoice details, for product code, barcode, quantity and
' rates, and for discount, tax, round-off and totals, plus a FlexCell grid, a ListView and
' buttons, along with private fields for working state. The constructor builds the controls
' through InitializeComponent before anything else touches them, and Dispose releases the
' components container on an explicit dispose before handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmPI_Old
    Inherits DevComponents.DotNetBar.Office2007Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared Friend WithEvents, so handler methods elsewhere in this partial
    ''' class that use Handles clauses on these names are attached automatically, and assigning a
    ''' new instance to one of these fields moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents PnlBorder As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtRemarks As NewTexBoxControl.BISPLTextBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents PnlHdr As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GridData As FlexCell.Grid
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TxtPurRate As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtDP As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtMRP As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents CmbBarcode As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtQty As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtProdName As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtProdCode As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnReset As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtRefNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtSupplierName As NewTexBoxControl.BISPLTextBox
    Friend WithEvents LblPartyNm As System.Windows.Forms.Label
    Friend WithEvents TxtPartyName As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtPartyCode As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtSuppCode As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents DTPDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtDiscPer As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtDiscAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxtTaxAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtTaxPer As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtAmount As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TxtTradeDisc As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalTaxAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TxtRndOff As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalAmount As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TxtCashDiscAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TxtNetPayable As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TxtDiscLessAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalQty As NewTexBoxControl.BISPLTextBox
    Friend WithEvents LblNetPayable As System.Windows.Forms.Label
    Friend WithEvents PnlAmtSmmryBrdr As System.Windows.Forms.Panel
    Friend WithEvents TxtInvNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TxtBarcode As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtSType As NewTexBoxControl.BISPLTextBox
    ''' <summary>
    ''' LVItem is paired with the five ColumnHeader fields that follow, which name product code,
    ''' product name, purchase rate, MRP and DP columns.
    ''' </summary>
    Friend WithEvents LVItem As System.Windows.Forms.ListView
    Friend WithEvents ClmHdrProdCode As System.Windows.Forms.ColumnHeader
    Friend WithEvents ClmHdrProdName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ClmHdrPRate As System.Windows.Forms.ColumnHeader
    Friend WithEvents ClmHdrMRP As System.Windows.Forms.ColumnHeader
    Friend WithEvents ClmHdrDP As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TxtCashDiscPer As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents BtnClear As System.Windows.Forms.Button
    Friend WithEvents Label35 As System.Windows.Forms.Label

#Region "Declarations"

    ''' <summary>
    ''' These four strings are instance field initializers, so they already hold their values before
    ''' the constructor body calls InitializeComponent; they are one table name, one temporary table
    ''' name and two field names, kept as plain text with no checks.
    ''' </summary>
    Dim Sv_TblNm As String = "M_BarcodeMaster"
    Dim Sv_TempTblNm As String = "TempBarcodeMaster"
    Dim Sv_DisFld As String = "Barcode"
    Dim Sv_ValFld As String = "BCode"

    ''' <summary>
    ''' Dim at class level makes these fields Private to the form; the integers start at zero and
    ''' the two strings start as Nothing, so any code that reads InwardNo_ or CashDis_Status before
    ''' assigning them must cope with Nothing.
    ''' </summary>
    Dim i As Integer
    Dim Flag As Integer
    Dim TotalGrd_Rws As Integer
    Dim Frm_TaxDtlHght As Integer
    Dim StateCode_ As Integer
    Dim LstVwWid As Integer
    Dim LstVwHt As Integer
    Dim GRNo_ As Integer
    Dim InwardNo_ As String
    Dim CashDis_Status As String

#End Region

    ''' <summary>
    ''' InitializeComponent has to run before any control field is used, because until it runs every
    ''' WithEvents field above is still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only for an explicit Dispose call; on the finalizer path other managed
        ' objects may already be gone, so the components container is disposed only when disposing
        ' is True and the container exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whatever the flag is, so the form's own window handle and child
        ' controls are still released on both paths.
        MyBase.Dispose(disposing)
    End Sub

End Class
