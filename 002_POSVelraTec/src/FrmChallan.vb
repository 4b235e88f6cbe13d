' A data-entry form built on the DotNetBar Office2007Form base declares its working state as
' private fields and its child controls as WithEvents references. The constructor builds the
' controls through InitializeComponent, so the control fields are Nothing until it runs. Dispose
' releases the components container before handing off to the base form's cleanup.
Partial Public Class FrmChallan
    Inherits DevComponents.DotNetBar.Office2007Form
    Dim j As Integer
    Dim LGroup() As String
    Dim LPuc() As String
    ''' <summary>
    ''' DisplayFld(5) gives an upper bound of 5, so the array holds six strings at indices 0 through
    ''' 5, each Nothing until assigned.
    ''' </summary>
    Dim DisplayFld(5) As String
    Dim ModeModify As Boolean
    Dim rw As Integer
    Dim cl As Integer
    Dim PrimaryValue As String
    ''' <summary>
    ''' SecondryValue, LGroup and LPuc are declared without a size, so they stay Nothing until
    ''' assigned or ReDim'd, and indexing them before that throws.
    ''' </summary>
    Dim SecondryValue() As String
    Dim CatId As Integer
    Dim CardIssue As String
    Dim Tot As Double
    Dim TotTax As Double
    Dim Bv As Double
    Dim KitBv As Double
    Dim Bal As Double
    Dim SubProdId As String
    Dim SubBatchNo As String
    Dim SubQty As Integer
    Dim ParentQty As Integer
    Dim FinalQty As Integer
    Dim Offer As String
    Dim Rws As Integer
    Dim Cls As Integer
    Dim CntSeries As String
    Dim Initial As Integer
    Dim CntFormNo As Integer
    ''' <summary>
    ''' A Char field defaults to Chr(0), and the numeric fields here default to 0.
    ''' </summary>
    Dim SF As Char
    Dim FType As String
    Dim GroupId As Integer
    Dim SupplierId As Integer
    Dim BillNo As String
    Dim SrNo As String
    Dim DTR As DataRow
    Dim TaxType As String
    Dim CntTotal As Double
    Dim ModDuplicate As Boolean
    Dim PQty As Double
    Dim ExtraDiscount As Double
    Dim PurchaseQty As Double
    Dim SaleQty As Double
    Dim CurrentStock As Double
    Dim MyFlag As Integer
    Dim SearchProduct As String
    Dim SearchBatch As String
    Dim FreeProduct As String
    Dim Remarks As String
    Dim ChallanNo As String
    Dim Flag As Integer
    Dim Offer_UID_ As Integer
    ''' <summary>
    ''' IsFlexibleOffer is set False explicitly, which matches the Boolean default, as ModeModify
    ''' and ModDuplicate also start False.
    ''' </summary>
    Dim IsFlexibleOffer As Boolean = False
    Dim ProdTax As Double
    Dim ClmNoProdId_ As Integer
    Dim ClmNoQty_ As Integer
    Dim ClmNoOffer_ As Integer
    Dim ClmNoMRP_ As Integer
    Dim ClmNoProdNm_ As Integer
    Dim ClmNoBatchNo_ As Integer
    Dim OfferProdId As String
    Dim IsKit_ As String
    Dim ProdType_ As String
    ''' <summary>
    ''' IsChildStockAvailable is the only field initialised to True, so code that reads it before
    ''' setting it sees stock as available.
    ''' </summary>
    Dim IsChildStockAvailable As Boolean = True

    ''' <summary>
    ''' InitializeComponent must run before any code touches the control fields, because they stay
    ''' Nothing until it assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, since on the finalizer path
        ' they may already be collected.
        If disposing Then
            ' The container can be Nothing when no component needed one, so it is checked before
            ' disposal.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths so the form's own handle and child controls are
        ' released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, any handler using a Handles clause on them attaches
    ''' when the field is assigned and detaches when it is reassigned.
    ''' </summary>
    Friend WithEvents GridData As FlexCell.Grid
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnReset As System.Windows.Forms.Button
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalQty As NewTexBoxControl.BISPLTextBox
    Friend WithEvents CmbChallanFor As System.Windows.Forms.ComboBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents TxtAddress As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtContactNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents PnlBorder As System.Windows.Forms.Panel
    Friend WithEvents txtRefNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpBillDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtTotalAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtTax As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtNetPayable As NewTexBoxControl.BISPLTextBox
    Friend WithEvents pnlAmount As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtRndOff As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LblParty As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbParty As System.Windows.Forms.ComboBox
    Friend WithEvents TxtPartyCode As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CmbGroup As System.Windows.Forms.ComboBox
    Friend WithEvents TxtPartyName As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtRemarks As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
