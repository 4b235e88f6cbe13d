' Once the party bill form is disposed, its Disposed handler resets Flag to zero and clears the
' form's AccessibleDescription.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Math
Imports BKGlobal
Imports BKGlobal.BKDataBaseModule
Imports System.IO.File
Imports System
Imports System.Drawing.Printing
Imports System.String
Partial Public Class FrmEditablePartyBill
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Runs from the form's Disposed event, so the reset happens only after Dispose is called on
    ''' this form.
    ''' </summary>
    Private Sub FrmEditablePartyBill_Disposed(sender As Object, e As System.EventArgs) Handles Me.Disposed
        Flag = 0
        Me.AccessibleDescription = ""
    End Sub

End Class
