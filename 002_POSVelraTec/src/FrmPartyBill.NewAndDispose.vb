' Holds the form's default table and field names plus its offer and stock flags, builds the
' controls when the form is constructed, and releases designer components when it is disposed.
#Region "Imports"
Imports System
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Drawing
Imports Interop.BisplSobmSCard
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports CrystalDecisions.Shared
Imports System.Math
Imports CrystalDecisions.ReportSource
Imports DevComponents.DotNetBar
Imports DevComponents.Editors
Imports DevComponents.Editors.DateTimeAdv
Imports DevComponents.DotNetBar.Controls
#End Region

Partial Public Class FrmPartyBill
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sv_TblNm As String = "TrnBillData"
    Private Sv_TempTblNm As String = ""
    Private Sv_DisFld As String = "BillNo"
    Private Sv_ValFld As String = "SBillNo"
    Private IsFlexibleOffer As Boolean = False
    Private IsChildStockAvailable As Boolean = True
    Private CanCalc_Disc_For_NextChildProd_ As Boolean = False
    Private Is_ProductDeleting As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are freed only on an explicit Dispose call, where disposing is True, and only
        ' if the designer created a container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base cleanup runs in every case, after the components are freed.
        MyBase.Dispose(disposing)
    End Sub
End Class
