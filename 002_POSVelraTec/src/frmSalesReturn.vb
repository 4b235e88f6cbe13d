' A partial form class that derives from the DotNetBar Office2007Form. It declares the form's
' working state, its WithEvents controls and a set of integer position constants. The constructor
' builds the controls through InitializeComponent, and Dispose releases the components container
' before handing off to the base form.
Partial Public Class frmSalesReturn
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' These four strings get their values when each instance is created. They are fields, not
    ''' constants, so any method of the class can reassign them.
    ''' </summary>
    Dim Sv_TblNm As String = "M_BarcodeMaster"
    Dim Sv_TempTblNm As String = "TempBarcodeMaster"
    Dim Sv_DisFld As String = "Barcode"
    Dim Sv_ValFld As String = "BCode"

    ''' <summary>
    ''' Because these fields are declared WithEvents, any handler declared with a Handles clause on
    ''' one of them is attached automatically when the field is assigned a control.
    ''' </summary>
    Friend WithEvents CmbPaymode As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtChqNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents LblchqNo As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DTPChqDate As System.Windows.Forms.DateTimePicker

    ''' <summary>
    ''' Both names in this line are Integer and start at 0. This shared-type pattern holds for every
    ''' multi-name Dim below.
    ''' </summary>
    Dim FrmHeight, j As Integer
    ''' <summary>
    ''' DisplayFld(5) has six elements, indices 0 to 5. LGroup and LPuc have no bounds, so they stay
    ''' Nothing until they are ReDim'd or assigned.
    ''' </summary>
    Dim LGroup(), LPuc(), DisplayFld(5) As String
    Dim IsModify As Boolean = False
    Dim rw, cl As Integer
    Dim PrimaryValue As String
    Dim SecondryValue() As String
    Dim IsDiscount As String
    Dim ExtraDiscount, ProdTax As Double
    Dim CatId As Integer
    Dim CardIssue, FreeProduct As String
    Dim Tot, TotTax, Bv, KitBv, Bal As Double
    Dim SubProdId, SubBatchNo As String
    Dim SubQty, ParentQty, FinalQty As Integer
    Dim Offer As String
    Dim Rws As Integer
    Dim Cls As Integer
    Dim CntSeries As String
    Dim Initial As Integer
    Dim CntFormNo As Integer
    ''' <summary>
    ''' A Char field starts as Chr(0), not as a space.
    ''' </summary>
    Dim SF As Char
    Dim FType As String
    Dim GroupId As Integer
    Dim SupplierId As Integer
    Dim BillNo As String
    Dim SrNo As String
    ''' <summary>
    ''' DTR starts as Nothing, so it must be assigned before any of its members are read.
    ''' </summary>
    Dim DTR As DataRow
    Dim TaxType As String
    Dim CntTotal As Integer
    Dim ModDuplicate As Boolean
    Dim Flag As Integer
    Dim PurchaseQty As Integer
    Dim SaleQty As Integer
    Dim CurrentStock As Integer
    Dim SearchProduct, SearchBatch, SearchBarCode As String
    Dim MemKitId_ As String
    Dim MemActiveStatus_ As String
    Dim PQty As Double
    ''' <summary>
    ''' This is evaluated once, when the instance is created: CompPrefix is trimmed and "GR" is
    ''' appended, so " AB " gives "ABGR". Later changes to CompPrefix do not update this field.
    ''' </summary>
    Dim Bill_Prefix_ As String = Trim(CompPrefix) + "GR"
    Dim OfferProdId As String
    Dim IsKit_ As String
    Dim ProdType_ As String
    Dim Offer_UID_ As Integer

    Friend WithEvents LblAllowIDLikeTxt As System.Windows.Forms.Label

    ''' <summary>
    ''' The flag starts False for every new form instance.
    ''' </summary>
    Private IsFlexibleOffer As Boolean = False

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlControls As System.Windows.Forms.Panel
    Friend WithEvents txtRefNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpBillDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPartyCode As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtReturnTo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtTotalAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtTax As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtPayable As NewTexBoxControl.BISPLTextBox
    Friend WithEvents pnlAmount As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtRndOff As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtRemarks As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents RbModify As System.Windows.Forms.RadioButton
    Friend WithEvents RbNew As System.Windows.Forms.RadioButton
    Friend WithEvents TxtInvNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalQty As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CmbReason As System.Windows.Forms.ComboBox
    Friend WithEvents CmbPartyType As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtIDNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents LblIDNo As System.Windows.Forms.Label
    Friend WithEvents TxtName As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtPartyStateCode As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtFormNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtTotalRP As NewTexBoxControl.BISPLTextBox
    Friend WithEvents LblTotalRP As System.Windows.Forms.Label
    Friend WithEvents LblTotalBV As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label

    ''' <summary>
    ''' These are fixed position numbers, and they are not in order of declaration. ClmNoProdNm_ is
    ''' 2, batch 3, product id 4, MRP 5, rate 6 and quantity 7, then 15 to 23 for the rest. No
    ''' constant here covers positions 0, 1 or 8 to 14, and changing any layout means editing these
    ''' Consts.
    ''' </summary>
    Private Const ClmNoOffer_ As Integer = 23
    Private Const ClmNoProdId_ As Integer = 4
    Private Const ClmNoProdNm_ As Integer = 2
    Private Const ClmNoQty_ As Integer = 7
    Private Const ClmNoRate_ As Integer = 6
    Private Const ClmNoMRP_ As Integer = 5
    Private Const ClmNoBV_ As Integer = 15
    Private Const ClmNoBVValue_ As Integer = 16
    Private Const ClmNoRP_ As Integer = 17
    Private Const ClmNoRPValue_ As Integer = 18
    Private Const ClmNoIsKit_ As Integer = 19
    Private Const ClmNoProdType_ As Integer = 20
    Private Const ClmNoDP_ As Integer = 21
    Private Const ClmNoROn_ As Integer = 22
    Private Const ClmNoBatchNo_ As Integer = 3

    ''' <summary>
    ''' Field initializers run before this body, so Bill_Prefix_ and the other initialised fields
    ''' already hold their values when InitializeComponent creates the controls.
    ''' </summary>
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call. From a finalizer, the managed
        ' components must not be touched.
        If disposing Then
            ' components stays Nothing when the designer created no components, so this check
            ' prevents a null reference.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call must always run to release the form's window handle and its child
        ' controls.
        MyBase.Dispose(disposing)
    End Sub

End Class
