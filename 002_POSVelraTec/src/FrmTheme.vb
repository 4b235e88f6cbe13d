''' <summary>
''' On load, builds a four-column grid with a header row and four generated sample rows, adding one
''' row after each is written; the S.No. column is left blank.
''' </summary>
Public Class FrmTheme

    Private Sub FrmTheme_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Load_Data()

    End Sub
    Private Sub Load_Data()
        Grid8.Rows = 2
        Grid8.Cols = 4

        Grid8.Cell(0, 0).Text = "S.No."
        Grid8.Cell(0, 1).Text = "ID"
        Grid8.Cell(0, 2).Text = "Name"
        Grid8.Cell(0, 3).Text = "Description"
        Grid8.Column(1).Width = 110
        Grid8.Column(2).Width = 150
        Grid8.Column(3).Width = 250
        Grid8.Locked = True

        Dim idText As String
        Dim nameText As String
        Dim rowIndex As Integer
        ' Rows starts at 2 and each pass adds a row after writing, so row rowIndex always exists;
        ' the loop ends with Rows at 6 and row 5 empty.
        For rowIndex = 1 To 4
            idText = rowIndex & " Thanks"
            ' Multiplication binds before &, so row 2 gets "108 Okay Done!!!!".
            nameText = rowIndex * 54 & " Okay Done!!!!"
            Grid8.Cell(rowIndex, 1).Text = idText
            Grid8.Cell(rowIndex, 2).Text = nameText
            Grid8.Cell(rowIndex, 3).Text = idText & " >> " & nameText
            Grid8.Rows += 1
        Next

    End Sub
End Class
