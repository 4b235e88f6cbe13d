' Declares a product-master data-entry form: WithEvents controls for the item's fields (dates,
' barcode, discounts, HSN, UOM, GST, kit, voucher and image), constant table and column names, and
' private working fields. The constructor must run InitializeComponent before any of these
' controls is used, and Dispose releases the component container before passing cleanup to the
' base form. With Option Explicit On, every variable must be declared before use.
Option Explicit On

Imports System.Data.SqlClient

Imports System.Drawing.Printing
Imports Microsoft.Office.Interop


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmProductMaster
    Inherits DevComponents.DotNetBar.Office2007Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets other code in the same assembly reach these controls, and WithEvents lets
    ''' methods use Handles clauses on them; assigning a new control to one of these fields moves
    ''' those handlers to the new control.
    ''' </summary>
    Friend WithEvents LblAddNew1 As System.Windows.Forms.Label
    Friend WithEvents LblAddNew As System.Windows.Forms.Label
    Friend WithEvents DTPExpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPMfgDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents CmbIsExpirable As System.Windows.Forms.ComboBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    ''' <summary>
    ''' The BISPLTextBox fields come from the NewTexBoxControl library, not System.Windows.Forms, so
    ''' their behaviour is set by that control.
    ''' </summary>
    Friend WithEvents TxtBID As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TxtBCode As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents TxtPTW As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtDP1 As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents TxtDiscInRs As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents CmbSpclOffer As System.Windows.Forms.ComboBox
    Friend WithEvents CmbHotSell As System.Windows.Forms.ComboBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents TxtUserProdCode As NewTexBoxControl.BISPLTextBox
    Friend WithEvents CmbIsForPC As System.Windows.Forms.ComboBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents CmbIsFlexible As System.Windows.Forms.ComboBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents CmbKitRate As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CmbMsgStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtMsgText As NewTexBoxControl.BISPLTextBox
    Friend WithEvents PnlImage As System.Windows.Forms.Panel
    Friend WithEvents PicProduct As System.Windows.Forms.PictureBox
    Friend WithEvents LblImageUpload As System.Windows.Forms.Label
    Friend WithEvents LnkViewImage As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CmbVoucherProd As System.Windows.Forms.ComboBox
    Friend WithEvents LblIssuePin As System.Windows.Forms.Label
    Friend WithEvents CmbIssuePin As System.Windows.Forms.ComboBox
    Friend WithEvents LblKit As System.Windows.Forms.Label
    Friend WithEvents CmbKit As System.Windows.Forms.ComboBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents TxtBatchNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtHSNCode As NewTexBoxControl.BISPLTextBox
    Friend WithEvents LblHSNCode As System.Windows.Forms.Label
    Friend WithEvents LblUOM As System.Windows.Forms.Label
    Friend WithEvents TxtUOM As NewTexBoxControl.BISPLTextBox
    Friend WithEvents CmbGST As System.Windows.Forms.ComboBox
    Friend WithEvents LblTaxCategory As System.Windows.Forms.Label
    Friend WithEvents CmbItemType As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents BtnUpdatePV As System.Windows.Forms.Button

    ''' <summary>
    ''' Const members declared without an access modifier are Private, so these table-name strings
    ''' are visible only inside this form's partial class.
    ''' </summary>
    Const Sv_TblNm_2 As String = "M_TaxMaster"
    Const Sv_TblNm_4 As String = "TrnStockJV"

    Const Sv_TempTblNm_3 As String = "TempBarcodeMaster"
    Const Sv_TempTblNm_2 As String = "TempTaxMaster"
    Const Sv_TempTblNm As String = "TempProductMaster"

    ''' <summary>
    ''' These constants hold column names as plain strings, so a rename in the database must be made
    ''' here as well.
    ''' </summary>
    Const Sv_DisFld As String = "ProductName"
    Const Sv_ValFld As String = "ProdId"
    Const Sv_ValFld_1 As String = "ProdCode"
    Const Sv_ValFld_2 As String = "StateCode"

#Region "NCH Controls"
    ''' <summary>
    ''' A class-level counter shared by every method of the form, so nested loops that both use it
    ''' would overwrite each other's value.
    ''' </summary>
    Dim i As Integer
#End Region

    Dim Flag As Integer
    Dim JNo_ As Integer
    Dim MaxBId_ As Integer
    ''' <summary>
    ''' Declared Long rather than Integer, so it can hold values beyond the Int32 range that MaxBId_
    ''' is limited to.
    ''' </summary>
    Dim BCode_ As Long
    Dim JVNo_ As String
    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so string operations on it work before
    ''' anything assigns it.
    ''' </summary>
    Dim FlNm As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, and components stays Nothing when
        ' the form has no container-held components, so both checks are needed.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, so the form's own handle and child controls are
        ' released even when components was Nothing.
        MyBase.Dispose(disposing)
    End Sub

End Class
