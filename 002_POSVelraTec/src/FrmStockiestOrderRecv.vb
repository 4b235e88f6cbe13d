' Declares the form's working state (counters, running totals, bill and series values, payment
' strings) and the references to its panels, text boxes, grids and buttons, plus construction and
' disposal. The constructor must call InitializeComponent before any control field is used,
' because until then the WithEvents fields hold Nothing. Dispose releases the components container
' and then the base form.
Imports System.Data.SqlClient
Imports System.Threading.Thread
Imports VB = Microsoft.VisualBasic


Imports System.Runtime.Serialization.Formatters.Binary

Imports System.Drawing.Printing

Partial Public Class FrmStockiestOrderRecv
    Inherits DevComponents.DotNetBar.Office2007Form
#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' String arrays start as Nothing and have no size, so they must be sized or assigned before
    ''' any element is read or written.
    ''' </summary>
    Dim LOrder() As String
    Dim rw, cl, GrRw, GrCl As Integer
    Dim LBatch() As String
    ''' <summary>
    ''' Doubles start at 0, so totals built by adding to these fields begin at zero unless reset
    ''' elsewhere.
    ''' </summary>
    Dim Tot, TotTax, Bv, KitBv, Bal As Double
    Dim CntSeries As String
    Dim Initial As Integer
    Dim CntFormNo As Integer
    Dim BillNo, FType As String
    Dim GroupId, SupplierId, CntTotal As Integer
    Dim value, Pfx As String
    Dim PurchaseQty, SaleQty, CurrentStock As Integer
    Dim SBillNo As Integer
    Dim OGid As Integer
    Dim Status As Char
    Dim FreeProduct, PQty As String
    Dim Qty As Integer
    Dim PartyStateCode As Integer
    ''' <summary>
    ''' Fixed integer values 29 and 30, declared Const so they cannot change at run time and can be
    ''' used wherever a constant expression is required.
    ''' </summary>
    Private Const GridActvRw_ClmNo As Integer = 29
    Private Const ClmNoOfferUId_ As Integer = 30

    ''' <summary>
    ''' Explicitly starts at 0, which is also the default for an Integer field.
    ''' </summary>
    Dim FormNo As Integer = 0
    Dim PaymentDetail_Str As String
    Dim PayMode_Str As String
    Dim PayMode_Prefix As String
    Dim Used_PayModePrefix As String
    Dim SUserBillNo As Integer
    Dim GrdClm_VATPer As Integer
    Dim GrdClm_FSessId As Integer
    ''' <summary>
    ''' WithEvents lets methods attach to this control's events through Handles clauses. Those
    ''' handlers connect only once a control instance is assigned to the field.
    ''' </summary>
    Friend WithEvents TxtWRemBal As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents TxtWAvailBal As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents TxtWalletAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents ChkBxWallet As System.Windows.Forms.CheckBox
    Friend WithEvents TxtCashAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalAmount As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents CmbCourier As System.Windows.Forms.ComboBox
    Dim UserBillNo As String
    Friend WithEvents pnlBorder As System.Windows.Forms.Panel
    Friend WithEvents pnlControls As System.Windows.Forms.Panel
    Friend WithEvents txtTotKitBv As NewTexBoxControl.BISPLTextBox
    Friend WithEvents LblTotalBV As System.Windows.Forms.Label
    Friend WithEvents TxtTotalBV As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents PnlAmount As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalTaxAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtRndOff As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtNetPayable As NewTexBoxControl.BISPLTextBox
    Friend WithEvents pnlBalance As System.Windows.Forms.Panel
    Friend WithEvents Lable19 As System.Windows.Forms.Label
    Friend WithEvents txtAvalBal As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtCrLimit As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtBal As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PnlExtra As System.Windows.Forms.Panel
    Friend WithEvents GridDetail As FlexCell.Grid
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalDiscount As NewTexBoxControl.BISPLTextBox
    Friend WithEvents LblTotalRP As System.Windows.Forms.Label
    Friend WithEvents TxtTotalRP As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalRemQty As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalDispQty As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalOrdQty As NewTexBoxControl.BISPLTextBox
    Friend WithEvents GridData As FlexCell.Grid
    ''' <summary>
    ''' Calling MyBase.New first lets the base form set itself up before InitializeComponent creates
    ''' and lays out the controls held in the fields above.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, not during finalization, so managed
        ' components are released only on that path.
        If disposing Then
            ' components stays Nothing when no designer component was added to it, so the check
            ' avoids a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs whether or not disposing is True, so the base form always frees its own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer


#End Region

End Class
