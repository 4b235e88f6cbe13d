' Declares the fields and controls of a DotNetBar Office2007-styled form: combo boxes, date
' pickers, custom text boxes, two FlexCell grids, two timers, buttons and a group box. The
' constructor zeroes two column-width fields and then calls InitializeComponent. Dispose releases
' the designer's component container before handing off to the base form.
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient
Imports System.Timers
Imports FlexCell.Grid
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
#Region "Used NameSpaces"
#End Region
Partial Public Class FrmModifyOffer
    Inherits DevComponents.DotNetBar.Office2007Form
    Dim MyFlag As Integer
    Dim rw As Integer
    Dim cl As Integer
    Dim IsCall_ As Integer
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Dim Final As String
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Private Modify_UID As Integer
    ''' <summary>
    ''' Declared as Object, so the 0 assigned in the constructor is stored as a boxed Integer, and
    ''' reading it back needs a conversion.
    ''' </summary>
    Dim Clm_Flexible_Width As Object
    Dim Clm_MaxQty_Width As Integer
    ''' <summary>
    ''' Both width fields are set before InitializeComponent runs, so they already hold zero while
    ''' the controls are being built. Otherwise the Object field would still be Nothing at that
    ''' point.
    ''' </summary>
    Public Sub New()
        Clm_Flexible_Width = 0
        Clm_MaxQty_Width = 0
        InitializeComponent()
    End Sub
#Region " Windows Form Designer generated code "
    Friend WithEvents pnlBorder As System.Windows.Forms.Panel
    Friend WithEvents pnlControls As System.Windows.Forms.Panel
    Friend WithEvents cmbProductType As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cmbOfferType As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents dtpOfferTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblTo As System.Windows.Forms.Label
    Friend WithEvents dtpOfferFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblFrom As System.Windows.Forms.Label
    Friend WithEvents txtProdId As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtProductName As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtQty As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtBv As NewTexBoxControl.BISPLTextBox
    Friend WithEvents LblBV As System.Windows.Forms.Label
    Friend WithEvents txtDp As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtMrp As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' dtInward and GrdParentProd use the FlexCell grid type, not the standard WinForms
    ''' DataGridView.
    ''' </summary>
    Friend WithEvents dtInward As FlexCell.Grid
    Friend WithEvents grpOffer As System.Windows.Forms.GroupBox
    Friend WithEvents cmbBatch As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' TmBlink1 and TmBlink are WinForms timers, so their Tick events run on the UI thread.
    ''' </summary>
    Friend WithEvents TmBlink1 As System.Windows.Forms.Timer
    Friend WithEvents TmBlink As System.Windows.Forms.Timer
    Friend WithEvents GrpParentProds As System.Windows.Forms.GroupBox
    Friend WithEvents GrdParentProd As FlexCell.Grid
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtUID As NewTexBoxControl.BISPLTextBox
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnReset As System.Windows.Forms.Button
    Friend WithEvents BtnClear As System.Windows.Forms.Button
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents TxtTotalFreeQty As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only when Dispose is called explicitly. When it is False, the call
        ' comes from finalization, and other managed objects must not be touched.
        If disposing Then
            ' components stays Nothing when the designer created no container-owned components, so
            ' the check prevents a null reference.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths, so the form's own handle and child controls are always
        ' released.
        MyBase.Dispose(disposing)
    End Sub

#End Region

End Class
