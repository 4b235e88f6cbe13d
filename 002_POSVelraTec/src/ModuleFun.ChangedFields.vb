' Builds change lists for edit forms by comparing each input control's Text with its
' AccessibleDescription, which holds the value the control was loaded with, and naming changed
' fields by their Tag. It also writes semicolon-separated field/value lists into a DataSet table.
' Progress_Meter drives the MDI form's loading bar through the shared counter GlobProgPer_, which
' it resets once the value passes 100.
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports System.IO.Ports
Imports System.Security.Cryptography
Imports System.Math

Partial  Module ModuleFun


    ''' <summary>
    ''' Returns the Tags of changed controls as "Tag,Tag", or as "Tag: old - new, ..." when
    ''' Show_ClmNm_WidDtl is set. Spcl_FldsStr, a ";" list, limits the result to those Tags, matched
    ''' without regard to case. An empty string means nothing changed.
    ''' </summary>
    Public Function Changed_Fields(ByVal PnlBorder As Panel, Optional ByVal Show_ClmNm_WidDtl As Boolean = False, Optional ByVal Spcl_FldsStr As String = "", Optional ByVal RecordID_ As String = "") As String
        Dim Changes As String = ""
        Dim Ctrl As Control
        Dim CtrlText As String = ""
        Dim SpFldsArr() As String
        Dim UCnt As Integer
        Dim LenToCut_ As Short
        Dim OrigText As String
        ' The "id) " prefix is written only in detailed mode, before the first changed field. For
        ' example, RecordID_ "7" and Name changed from "A" to "" gives "7) Name: A - NIL".
        If Trim(RecordID_) <> "" Then RecordID_ = RecordID_ & ") "
        For Each Ctrl In PnlBorder.Controls
            If (TypeOf Ctrl Is Label) Or (TypeOf Ctrl Is Button) Then Continue For

            ' Both sides are trimmed, so an edit that only adds or removes outer spaces is not
            ' counted as a change.
            If Trim(Ctrl.Text) <> Trim(Ctrl.AccessibleDescription) Then
                ' An empty original is shown as "NIL" in the report; the control itself is left as is.
                OrigText = Ctrl.AccessibleDescription
                If OrigText = "" Then OrigText = "NIL"
                CtrlText = Ctrl.Text
                If Trim(Spcl_FldsStr) = "" Then
                    ' An empty new value becomes "NIL" only in this branch. When a special field
                    ' list is given, an empty new value stays empty.
                    If CtrlText = "" Then CtrlText = "NIL"
                    If Show_ClmNm_WidDtl Then
                        If Changes = "" Then Changes = RecordID_
                        Changes = Changes & Ctrl.Tag & ": " & OrigText & " - " & CtrlText & ", "
                        ' LenToCut_ records the separator length (", " is 2, "," is 1) so the
                        ' trailing separator can be removed after the loop.
                        LenToCut_ = 2
                    Else
                        Changes = Changes & Ctrl.Tag & ","
                        LenToCut_ = 1
                    End If
                Else
                    SpFldsArr = Split(Spcl_FldsStr, ";")
                    For UCnt = 0 To UBound(SpFldsArr)
                        If LCase(Ctrl.Tag) = LCase(SpFldsArr(UCnt)) Then
                            If Show_ClmNm_WidDtl Then
                                If Changes = "" Then Changes = RecordID_
                                Changes = Changes & Ctrl.Tag & ": " & OrigText & " - " & CtrlText & ", "
                                LenToCut_ = 2
                            Else
                                Changes = Changes & Ctrl.Tag & ","
                                LenToCut_ = 1
                            End If
                        End If
                    Next
                End If


            End If
        Next
        ' The check is for more than one character, so a trimmed result is never sliced with a
        ' negative length.
        If Changes.Length > 1 Then
            Changes = Changes.Substring(0, Len(Changes) - LenToCut_)
        End If
        Return Changes
    End Function

    ''' <summary>
    ''' Changes comes in as the previous status text. It is replaced by "Status," only if the text
    ''' of the checked radio button differs from it. After that, the Tag of each TextBox whose
    ''' untrimmed Text differs from its AccessibleDescription is appended.
    ''' </summary>
    Public Function Changed_Field_Mm(ByVal RbActive As RadioButton, ByVal RbDeactive As RadioButton, ByVal PnlBorder As Panel, ByVal Changes As String) As String
        Dim ctrl As Control
        Dim CheckStatus As String = ""
        If RbActive.Checked = True Then 'Check for Status.
            CheckStatus = RbActive.Text
        Else
            CheckStatus = RbDeactive.Text
        End If

        ' For example, a stored "Active" with RbActive checked and RbActive.Text "Active" means
        ' the status is unchanged.
        If CheckStatus = Changes Then 'Only Deactivation or Only Activation.
            Changes = ""
        Else
            Changes = "Status,"
        End If

        For Each ctrl In PnlBorder.Controls
            If (TypeOf ctrl Is TextBox) And (ctrl.Text <> ctrl.AccessibleDescription) Then
                Changes = Changes & ctrl.Tag & ","
            End If
        Next
        If Changes.Length > 1 Then
            Changes = Changes.Substring(0, Changes.Length - 1)
        End If
        Return Changes
    End Function




    ''' <summary>
    ''' Field names and values are split on ";" and paired by index, so both lists need the same
    ''' count and no value may contain ";". The function returns False after showing a message box
    ''' if any step throws.
    ''' </summary>
    Public Function Upd_Ins_RcrdInMstr_DS(ByVal Fld As String, ByVal FldValue As String, ByVal IsNewRw_ As Boolean, ByVal Condition As String, ByRef Obj_MyDs As DataSet, ByVal TblName As String) As Boolean
        Dim NewRow_ As DataRow
        Dim Sel_Rows() As DataRow
        Dim Fld_Arr() As String
        Dim i As Integer
        Dim IsSucess As Boolean
        Dim FldValue_Arr() As String
        Try

            Fld_Arr = Fld.Split(";")
            FldValue_Arr = FldValue.Split(";")
            If IsNewRw_ Then
                NewRow_ = Obj_MyDs.Tables(TblName).NewRow 'returns Temp_Row Refrence To Add Values 
                For i = 0 To UBound(Fld_Arr)
                    NewRow_(Fld_Arr(i)) = FldValue_Arr(i)
                Next
                Obj_MyDs.Tables(TblName).Rows.Add(NewRow_)
                IsSucess = True
            Else
                'SELECT A ROW FROM MSTR_DS TO COPY IN UPD_DS' TABLE...
                Sel_Rows = Mstr_DS.Tables(TblName).Select(Condition) 'GETS A ROW FROM TBL IN SELCT ROW COLLECTION....
                ' The update path searches Mstr_DS. When no row matches Condition, a new row is
                ' added to Obj_MyDs instead.
                If Sel_Rows.Length > 0 Then
                    Sel_Rows(0).BeginEdit() 'to mke it editable
                    For i = 0 To UBound(Fld_Arr)
                        Sel_Rows(0)(Fld_Arr(i)) = FldValue_Arr(i)
                    Next
                    Sel_Rows(0).EndEdit()
                Else
                    NewRow_ = Obj_MyDs.Tables(TblName).NewRow 'returns Temp_Row Refrence To Add Values 
                    For i = 0 To UBound(Fld_Arr)
                        NewRow_(Fld_Arr(i)) = FldValue_Arr(i)
                    Next
                    Obj_MyDs.Tables(TblName).Rows.Add(NewRow_)
                    IsSucess = True
                    'ADD IT IN UPD_DS BEUZ IT MUST BE NEW VALUE... 
                End If
                IsSucess = True
            End If


        Catch ex As Exception
            ' The edit is cancelled so that a row left half-assigned after a failed field does not
            ' keep the partial values.
            If Sel_Rows IsNot Nothing AndAlso Sel_Rows.Length > 0 Then Sel_Rows(0).CancelEdit()
            MsgBox(ex.Message)
            IsSucess = False
        End Try
        Return IsSucess
    End Function

    ''' <summary>
    ''' Each call adds 5 to GlobProgPer_. A nonzero Val_ sets the displayed value, but the counter
    ''' still grows.
    ''' </summary>
    Public Sub Progress_Meter(Optional ByVal Val_ As Short = 0)
        Dim NewVal_ As Short

        ' The bar and label are shown only on the first call after a reset.
        If GlobProgPer_ = 0 Then
            FrmMDINew.PBarLoading.Visible = True
            FrmMDINew.LblProgress.Visible = True
        End If

        GlobProgPer_ = GlobProgPer_ + 5

        If Val_ = 0 Then
            NewVal_ = GlobProgPer_
        Else
            NewVal_ = Val_
        End If

        ' Twenty calls with no argument reach 100%. The bar and label are hidden and the counter
        ' is reset only when the value goes above 100, as happens on the 21st call.
        If NewVal_ <= 100 Then
            FrmMDINew.PBarLoading.Value = NewVal_
            FrmMDINew.LblProgress.Text = FrmMDINew.LblProgress.Tag & " " & Val(NewVal_) & "%"
            FrmMDINew.Text = FrmMDINew.Tag & " ..." & FrmMDINew.LblProgress.Text
        Else
            ' The bar is set to its Maximum before it is hidden, and the form caption goes back to
            ' its Tag text.
            If NewVal_ >= 100 Then FrmMDINew.PBarLoading.Value = FrmMDINew.PBarLoading.Maximum
            If NewVal_ >= 100 Then
                FrmMDINew.PBarLoading.Visible = False
                FrmMDINew.LblProgress.Visible = False
                GlobProgPer_ = 0
                FrmMDINew.Text = FrmMDINew.Tag
            End If
        End If
    End Sub
End Module
