' Holds the designer-declared state of a form built on the DotNetBar Office2007Form: text boxes,
' labels, combo boxes, a panel, a clear button and a product list view, plus private table/field
' name strings, counters and flags. The constructor creates the controls through
' InitializeComponent, and Dispose releases the components container before the base form cleans
' up. Declaring the controls WithEvents lets Handles clauses in the class bind to their events.
Imports System.Data.SqlClient
Imports BISIntegration.Utils
Imports DevComponents.DotNetBar
Imports DevComponents.Editors
Imports DevComponents.Editors.DateTimeAdv
Imports Common_Lib.CommonLib
Imports Common_Lib.BisCrystalLib
Imports System.IO.Ports
Imports Configurations_Utils.Configurations
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmPI
    Inherits DevComponents.DotNetBar.Office2007Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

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
    ''' The column headers declared below hold product code, name and three rate columns for this
    ''' list view.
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
    Friend WithEvents CmbTaxType As System.Windows.Forms.ComboBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents CmbBatchNo As System.Windows.Forms.ComboBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents TxtOtherCharges As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TxtFreightAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label

    ''' <summary>
    ''' These plain Dim fields are private to each form instance and start out holding the barcode
    ''' master table name, the temporary table name, and the display and value field names.
    ''' </summary>
    Dim Sv_TblNm As String = "M_BarcodeMaster"
    Dim Sv_TempTblNm As String = "TempBarcodeMaster"
    Dim Sv_DisFld As String = "Barcode"
    Dim Sv_ValFld As String = "BCode"
    ''' <summary>
    ''' Integer fields start at 0 and string fields at Nothing until code assigns them.
    ''' </summary>
    Dim i, Flag, TotalGrd_Rws, Frm_TaxDtlHght, StateCode_, LstVwWid, LstVwHt As Integer
    Dim GRNo_ As Integer
    Dim InwardNo_ As String
    Dim CashDis_Status As String

    Dim GetBatchRate As Boolean = False
    Dim IsKit_, ProdType_ As String

    ''' <summary>
    ''' WithEvents control fields are Nothing until InitializeComponent runs, so nothing should
    ''' touch them before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the container was never created, so this guard prevents a
        ' NullReferenceException; when disposing is False, managed objects are left alone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in both cases so the form's handle and child controls are still
        ' released.
        MyBase.Dispose(disposing)
    End Sub
End Class
