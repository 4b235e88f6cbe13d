Imports Interop.BisplSobmSCard
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports POS_VelraTec.EDU_RptFrm
Imports System.Security.Cryptography


Partial Module ModuleFun

#Region "Dealer Pay Type Report"
    ''' <summary>
    ''' Prints a grouped twelve-column Rpt_1Grp12Clms report, with the same flow as the other Print
    ''' report methods: an optional WHERE from Condition, headings from ClmHeadingStr, the four ";"
    ''' parameters, then Print_Report. The text objects are looked up first and only filled after
    ''' the headings are split.
    ''' </summary>
    Public Sub Print_1Grp12Cols_Report(ByVal Query As String, ByVal RptHeader As String, ByVal ClmHeadingStr As String, ByVal RptName As String, ByVal Condition As String, ByVal Rpt_Info As String, Optional ByVal TopRcrd As Integer = 0, Optional ByVal ExportTo1Wrd2Excl3PDF As Short = 0, Optional ByVal FileNameWithPath As String = "")
        Dim RptDtSt As New DataSet
        Dim Clm1, Clm2, Clm3, Clm4, Clm5, Clm6, Clm7, Clm8, Clm9, Clm10, Clm11, Clm12, Grp As CrystalDecisions.CrystalReports.Engine.TextObject
        Dim RD As New Rpt_1Grp12Clms
        Dim FormulaStr, ReportNameStr, Rep_Str, CondStr As String
        ReportNameStr = RptHeader

        Dim TopStr As String

        If Val(TopRcrd) = 0 Then
            TopStr = ""
        Else
            TopStr = " TOP " & Val(TopRcrd)
        End If

        If Trim(Condition) = "" Then
            CondStr = ""
        Else
            CondStr = " WHERE " & Trim(Condition)
        End If

        ' Each Item lookup is converted to TextObject on assignment. A report object of another
        ' kind under that name would throw InvalidCastException here.
        Clm1 = RD.ReportDefinition.Sections(1).ReportObjects.Item("Clm1")
        Clm2 = RD.ReportDefinition.Sections(1).ReportObjects.Item("Clm2")
        Clm3 = RD.ReportDefinition.Sections(1).ReportObjects.Item("Clm3")
        Clm4 = RD.ReportDefinition.Sections(1).ReportObjects.Item("Clm4")
        Clm5 = RD.ReportDefinition.Sections(1).ReportObjects.Item("Clm5")
        Clm6 = RD.ReportDefinition.Sections(1).ReportObjects.Item("Clm6")
        Clm7 = RD.ReportDefinition.Sections(1).ReportObjects.Item("Clm7")
        Clm8 = RD.ReportDefinition.Sections(1).ReportObjects.Item("Clm8")
        Clm9 = RD.ReportDefinition.Sections(1).ReportObjects.Item("Clm9")
        Clm10 = RD.ReportDefinition.Sections(1).ReportObjects.Item("Clm10")
        Clm11 = RD.ReportDefinition.Sections(1).ReportObjects.Item("Clm11")
        Clm12 = RD.ReportDefinition.Sections(1).ReportObjects.Item("Clm12")
        Grp = RD.ReportDefinition.Sections(1).ReportObjects.Item("Grp1")

        ' Needs thirteen ";" parts: twelve column headings, then the group heading at index 12.
        Dim ClmHd As String() = ClmHeadingStr.Split(";")
        Clm1.Text = ClmHd(0)
        Clm2.Text = ClmHd(1)
        Clm3.Text = ClmHd(2)
        Clm4.Text = ClmHd(3)
        Clm5.Text = ClmHd(4)
        Clm6.Text = ClmHd(5)
        Clm7.Text = ClmHd(6)
        Clm8.Text = ClmHd(7)
        Clm9.Text = ClmHd(8)
        Clm10.Text = ClmHd(9)
        Clm11.Text = ClmHd(10)
        Clm12.Text = ClmHd(11)
        Grp.Text = ClmHd(12)

        FormulaStr = "CompName;CompAdd;ReportName;Info"
        Rep_Str = CompName & ";" & CompAdd & ";" & ReportNameStr & ";" & Rpt_Info
        Dim fStr As String

        ' The query is Query followed by " WHERE ..." or by nothing, so Query must end where a
        ' WHERE can follow.
        fStr = Query & CondStr

        RptDtSt.Clear()
        Call Print_Report(fStr, RptDtSt, RptName, RD, FormulaStr, Rep_Str, DsnName, UserName, Passw, Val(ExportTo1Wrd2Excl3PDF), Trim(FileNameWithPath), False)

    End Sub
#End Region

#Region "Receipt Master Record Report"
    ''' <summary>
    ''' Rpt_4Clms gets three headings. Parts 0 and 1 go to TxtName and Clm2 in Sections(2), and part
    ''' 2 goes to TxtRemarks in Sections(1). A fourth part would be ignored.
    ''' </summary>
    Public Sub Print_4Cols_Report(ByVal Query As String, ByVal RptHeader As String, ByVal ClmHeadingStr As String, ByVal RptName As String, ByVal Condition As String, ByVal Rpt_Info As String, Optional ByVal TopRcrd As Integer = 0, Optional ByVal ExportTo1Wrd2Excl3PDF As Short = 0, Optional ByVal FileNameWithPath As String = "")
        Dim RptDtSt As New DataSet
        Dim Clm1, Clm2, Clm3 As CrystalDecisions.CrystalReports.Engine.TextObject
        Dim RD As New Rpt_4Clms
        Dim FormulaStr, ReportNameStr, Rep_Str, CondStr As String
        ReportNameStr = RptHeader

        Dim TopStr As String

        If Val(TopRcrd) = 0 Then
            TopStr = ""
        Else
            TopStr = " TOP " & Val(TopRcrd)
        End If

        If Trim(Condition) = "" Then
            CondStr = ""
        Else
            CondStr = " WHERE " & Trim(Condition)
        End If

        Clm1 = RD.ReportDefinition.Sections(2).ReportObjects.Item("TxtName")
        Clm2 = RD.ReportDefinition.Sections(2).ReportObjects.Item("Clm2")
        Clm3 = RD.ReportDefinition.Sections(1).ReportObjects.Item("TxtRemarks")
        Dim ClmHd As String() = ClmHeadingStr.Split(";")
        Clm1.Text = ClmHd(0)
        Clm2.Text = ClmHd(1)
        Clm3.Text = ClmHd(2)

        FormulaStr = "CompName;CompAdd;ReportName;Info"
        Rep_Str = CompName & ";" & CompAdd & ";" & ReportNameStr & ";" & Rpt_Info
        Dim fStr As String
        fStr = Query & CondStr

        RptDtSt.Clear()
        Call Print_Report(fStr, RptDtSt, RptName, RD, FormulaStr, Rep_Str, DsnName, UserName, Passw, Val(ExportTo1Wrd2Excl3PDF), Trim(FileNameWithPath), False)
    End Sub
#End Region

#Region "CashBook Report"

    ''' <summary>
    ''' Rpt_2Grp15Clms takes sixteen parts: fifteen column headings, then the text for Grp1. This
    ''' method sets only that one group heading.
    ''' </summary>
    Public Sub Print_2Grp15Cols_Report(ByVal Query As String, ByVal RptHeader As String, ByVal ClmHeadingStr As String, ByVal RptName As String, ByVal Condition As String, ByVal Rpt_Info As String, Optional ByVal TopRcrd As Integer = 0, Optional ByVal ExportTo1Wrd2Excl3PDF As Short = 0, Optional ByVal FileNameWithPath As String = "")
        Dim RptDtSt As New DataSet
        Dim Clm1, Clm2, Clm3, Clm4, Clm5, Clm6, Clm7, Clm8, Clm9, Clm10, Clm11, Clm12, Clm13, Clm14, Clm15, Grp As CrystalDecisions.CrystalReports.Engine.TextObject
        Dim RD As New Rpt_2Grp15Clms
        Dim FormulaStr, ReportNameStr, Rep_Str, CondStr As String
        ReportNameStr = RptHeader

        Dim TopStr As String

        If Val(TopRcrd) = 0 Then
            TopStr = ""
        Else
            TopStr = " TOP " & Val(TopRcrd)
        End If

        If Trim(Condition) = "" Then
            CondStr = ""
        Else
            CondStr = " WHERE " & Trim(Condition)
        End If

        Clm1 = RD.ReportDefinition.Sections(1).ReportObjects.Item("Clm1")
        Clm2 = RD.ReportDefinition.Sections(1).ReportObjects.Item("Clm2")
        Clm3 = RD.ReportDefinition.Sections(1).ReportObjects.Item("Clm3")
        Clm4 = RD.ReportDefinition.Sections(1).ReportObjects.Item("Clm4")
        Clm5 = RD.ReportDefinition.Sections(1).ReportObjects.Item("Clm5")
        Clm6 = RD.ReportDefinition.Sections(1).ReportObjects.Item("Clm6")
        Clm7 = RD.ReportDefinition.Sections(1).ReportObjects.Item("Clm7")
        Clm8 = RD.ReportDefinition.Sections(1).ReportObjects.Item("Clm8")
        Clm9 = RD.ReportDefinition.Sections(1).ReportObjects.Item("Clm9")
        Clm10 = RD.ReportDefinition.Sections(1).ReportObjects.Item("Clm10")
        Clm11 = RD.ReportDefinition.Sections(1).ReportObjects.Item("Clm11")
        Clm12 = RD.ReportDefinition.Sections(1).ReportObjects.Item("Clm12")
        Clm13 = RD.ReportDefinition.Sections(1).ReportObjects.Item("Clm13")
        Clm14 = RD.ReportDefinition.Sections(1).ReportObjects.Item("Clm14")
        Clm15 = RD.ReportDefinition.Sections(1).ReportObjects.Item("Clm15")
        Grp = RD.ReportDefinition.Sections(1).ReportObjects.Item("Grp1")

        Dim ClmHd As String() = ClmHeadingStr.Split(";")
        Clm1.Text = ClmHd(0)
        Clm2.Text = ClmHd(1)
        Clm3.Text = ClmHd(2)
        Clm4.Text = ClmHd(3)
        Clm5.Text = ClmHd(4)
        Clm6.Text = ClmHd(5)
        Clm7.Text = ClmHd(6)
        Clm8.Text = ClmHd(7)
        Clm9.Text = ClmHd(8)
        Clm10.Text = ClmHd(9)
        Clm11.Text = ClmHd(10)
        Clm12.Text = ClmHd(11)
        Clm13.Text = ClmHd(12)
        Clm14.Text = ClmHd(13)
        Clm15.Text = ClmHd(14)
        Grp.Text = ClmHd(15)

        FormulaStr = "CompName;CompAdd;ReportName;Info"
        Rep_Str = CompName & ";" & CompAdd & ";" & ReportNameStr & ";" & Rpt_Info
        Dim fStr As String
        fStr = Query & CondStr

        RptDtSt.Clear()
        Call Print_Report(fStr, RptDtSt, RptName, RD, FormulaStr, Rep_Str, DsnName, UserName, Passw, Val(ExportTo1Wrd2Excl3PDF), Trim(FileNameWithPath), False)

    End Sub
#End Region

#Region "Form Related Functions"

    ''' <summary>
    ''' MdiParent is set before Show so that the form opens inside FrmMDINew rather than as a
    ''' separate top-level window.
    ''' </summary>
    Public Sub Open_Form(ByRef FormName As Form)
        FormName.MdiParent = FrmMDINew
        FormName.Show()
    End Sub

    ''' <summary>
    ''' Opens a connection with a fixed connection string and returns True when that succeeds. On
    ''' any failure it shows the exception message and returns False. Finally runs after either
    ''' Return, so the connection is disposed before the caller gets the result.
    ''' </summary>
    Public Function MyConnection() As Boolean

        Dim cn As New SqlClient.SqlConnection
        Dim str As String

        Try
            str = "Data Source=sqlserver.example,1533;Initial Catalog=<database>;Persist Security Info=True;User ID=<user>;Password=<password>"
            cn = New SqlConnection(str)
            cn.Open()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        Finally
            cn.Dispose()
        End Try

    End Function

#End Region

#Region "Amount In Words"

    ''' <summary>
    ''' Writes an amount in words using Indian grouping (Thousand, Lac, Crore). The whole part is
    ''' read from the right: the first three digits as hundreds, then two digits per group, and each
    ''' group's words are put in front of Rupees with its place name. Up to two decimals become
    ''' Paise. Example: 1234567 gives groups 567, 34 and 12, which read "Twelve Lac Thirty Four
    ''' Thousand Five Hundred Sixty Seven".
    ''' </summary>
    Public Function AmountInWords(ByVal MyNumber As Object) As String
        Dim Count, DecimalPlace As Object
        ' Place(1) stays Nothing, which joins as "", so the lowest group gets no place name. The
        ' array index follows the loop's Count.
        Dim Place(9) As String
        Dim Paise, Rupees As Object
        Dim Temp As Object = ""
        Paise = ""
        Rupees = ""
        Dim Hundreds As Object = ""

        Place(2) = " Thousand "
        Place(3) = " Lac "
        Place(4) = " Crore "
        Place(5) = " Billion "
        Place(6) = " Trillion "

        ' Str leaves a leading space for positive numbers, and Trim removes it. CDbl also drops
        ' trailing zeros, so 5.00 has no "." at all and ends up as "No Paise".
        MyNumber = Trim(Str(CDbl(MyNumber)))
        DecimalPlace = InStr(MyNumber, ".")

        If DecimalPlace > 0 Then
            ' The decimals are padded with "00" and cut to two digits. So ".5" becomes "500", then
            ' "50", then "Fifty", and ".239" becomes "23": further digits are dropped, not
            ' rounded.
            Temp = Left(Mid(MyNumber, DecimalPlace + 1) & "00", 2)
            Paise = ConvertTens(Temp)
            MyNumber = Trim(Left(MyNumber, DecimalPlace - 1))
        End If

        Count = 1
        Do While MyNumber <> ""
            ' This condition amounts to Count = 1: the first pass reads the last three digits
            ' through ConvertHundreds.
            If (Count = 1 And Len(MyNumber) = 2) Or Count = 1 Then
                Temp = ConvertHundreds(Right(MyNumber, 3))
            ElseIf Len(MyNumber) >= 1 And Count >= 2 Then
                If Len(MyNumber) = 1 Then
                    Hundreds = Left(MyNumber, Len(MyNumber) - 1)
                Else
                    Hundreds = Left(MyNumber, Len(MyNumber) - 2)
                End If
                MyNumber = Right(MyNumber, 2)
                If Len(MyNumber) = 1 Then
                    Temp = ConvertDigit(Left(MyNumber, 1))
                ElseIf Len(MyNumber) = 2 Then
                    Temp = ConvertTens(Left(MyNumber, 2))
                End If
                MyNumber = Hundreds
            Else
                Temp = ""
                MyNumber = ""
            End If

            ' A group that reads as zero yields "" or Nothing and is skipped together with its
            ' place name. For 100000, the groups 000 and 00 are skipped, leaving "One Lac".
            If Temp <> "" Then Rupees = Temp & Place(Count) & Rupees

            ' After the first pass, a number of at most two digits is used up entirely. Otherwise
            ' the three digits just read are cut off the right end.
            If Len(MyNumber) <= 2 And Count = 1 Then
                MyNumber = ""
            ElseIf Len(MyNumber) >= 3 And Count = 1 Then
                MyNumber = Left(MyNumber, Len(MyNumber) - 3)
            End If
            Count = Count + 1
        Loop

        ' Zero becomes "No Rupees", exactly one becomes "Rupee One", and anything else gets the
        ' prefix " Rupees ". For example, 0 gives "No Rupees And No Paise Only".
        Select Case Rupees
            Case ""
                Rupees = "No Rupees"
            Case "One"
                Rupees = "Rupee One"
            Case Else
                Rupees = " Rupees " & Rupees
        End Select

        ' Example: 1.01 pads to the digits "01", which ConvertTens reads as "One", so the result
        ' is "Rupee One And One Paise Only".
        Select Case Paise
            Case ""
                Paise = " And No Paise"
            Case "One"
                Paise = " And One Paise"
            Case Else
                Paise = " And " & Paise & " Paise"
        End Select

        Return Rupees & Paise & " Only"
    End Function

    ''' <summary>
    ''' Expects a two-character digit string. A first digit of 1 selects a teen word by value.
    ''' Otherwise it joins the tens word, with a trailing space, to the unit word, so "05" gives
    ''' "Five", "40" gives "Forty " and "00" gives "".
    ''' </summary>
    Public Function ConvertTens(ByVal MyTens As Object) As Object
        Dim Result As String

        If Val(Left(MyTens, 1)) = 1 Then
            Select Case Val(MyTens)
                Case 10 : Result = "Ten"
                Case 11 : Result = "Eleven"
                Case 12 : Result = "Twelve"
                Case 13 : Result = "Thirteen"
                Case 14 : Result = "Fourteen"
                Case 15 : Result = "Fifteen"
                Case 16 : Result = "Sixteen"
                Case 17 : Result = "Seventeen"
                Case 18 : Result = "Eighteen"
                Case 19 : Result = "Nineteen"
            End Select
        Else
            Select Case Val(Left(MyTens, 1))
                Case 2 : Result = "Twenty "
                Case 3 : Result = "Thirty "
                Case 4 : Result = "Forty "
                Case 5 : Result = "Fifty "
                Case 6 : Result = "Sixty "
                Case 7 : Result = "Seventy "
                Case 8 : Result = "Eighty "
                Case 9 : Result = "Ninety "
            End Select
            Result = Result & ConvertDigit(Right(MyTens, 1))
        End If

        Return Result
    End Function

    ''' <summary>
    ''' A zero value leaves through Exit Function without a result, which callers treat as empty.
    ''' Other values are padded on the left to three digits. So "7" becomes "007" and reads "Seven",
    ''' "105" has a middle 0 and reads "One Hundred Five", and "250" reads "Two Hundred Fifty".
    ''' </summary>
    Public Function ConvertHundreds(ByVal MyNumber As Object) As Object
        Dim Result As String

        If Val(MyNumber) = 0 Then Exit Function

        MyNumber = Right("000" & MyNumber, 3)

        If Left(MyNumber, 1) <> "0" Then
            Result = ConvertDigit(Left(MyNumber, 1)) & " Hundred "
        End If

        If Mid(MyNumber, 2, 1) <> "0" Then
            Result = Result & ConvertTens(Mid(MyNumber, 2))
        Else
            Result = Result & ConvertDigit(Mid(MyNumber, 3))
        End If

        ConvertHundreds = Trim(Result)
    End Function

    ''' <summary>
    ''' Uses Val of the digit, so "0" or a non-digit gives "". That is what lets zero units vanish
    ''' in the tens and hundreds words.
    ''' </summary>
    Public Function ConvertDigit(ByVal MyDigit As Object) As Object
        Select Case Val(MyDigit)
            Case 1 : Return "One"
            Case 2 : Return "Two"
            Case 3 : Return "Three"
            Case 4 : Return "Four"
            Case 5 : Return "Five"
            Case 6 : Return "Six"
            Case 7 : Return "Seven"
            Case 8 : Return "Eight"
            Case 9 : Return "Nine"
            Case Else : Return ""
        End Select
    End Function

#End Region

End Module
