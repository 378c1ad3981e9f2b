' Responds to clicks in the grid's checkbox column. Checking a row copies that row's column 1 text
' into column 4, with punctuation and spaces replaced by named tokens. Unchecking the row clears
' columns 2 to 4.
Imports System.Data.SqlClient
Imports LanveTec.ENStandard
Imports LanveTec.ENFramework
Imports System.Web

Partial Friend Class frmServiceRequestsProperties
    Inherits System.Windows.Forms.Form

#Region "Data Grid View Actions"

    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        ' Only clicks on a row's cell in the checkbox column at index 0 are handled, not on its header.
        If e.ColumnIndex = 0 AndAlso e.RowIndex >= 0 Then
            With DataGridView1
                ' EditedFormattedValue is read instead of Value because during the click the
                ' checkbox's new state is not yet committed to Value, so this reflects what the
                ' user just set.
                If CBool(.Rows(e.RowIndex).Cells(e.ColumnIndex).EditedFormattedValue) Then
                    Dim lCellValue As String
                    lCellValue = .Rows(e.RowIndex).Cells(1).Value
                    ' Each listed character becomes a word wrapped in double underscores, e.g.
                    ' "A-1 B" becomes "A__Minus__1__Space__B". The inserted tokens contain only
                    ' letters and underscores, none of the characters replaced later, so later
                    ' steps never re-encode an earlier token. Underscores themselves are not
                    ' encoded.
                    lCellValue = Replace(lCellValue, "!", "__Exclamation__")
                    lCellValue = Replace(lCellValue, "@", "__At__")
                    lCellValue = Replace(lCellValue, "#", "__Pound__")
                    lCellValue = Replace(lCellValue, "$", "__Dollar__")
                    lCellValue = Replace(lCellValue, "%", "__Percent__")
                    lCellValue = Replace(lCellValue, "^", "__Carrot__")
                    lCellValue = Replace(lCellValue, "&", "__Ampersand__")
                    lCellValue = Replace(lCellValue, "*", "__Star__")
                    lCellValue = Replace(lCellValue, "(", "__LeftParen__")
                    lCellValue = Replace(lCellValue, ")", "__RightParen__")
                    lCellValue = Replace(lCellValue, "-", "__Minus__")
                    lCellValue = Replace(lCellValue, "+", "__Plus__")
                    lCellValue = Replace(lCellValue, "=", "__Equal__")
                    lCellValue = Replace(lCellValue, "|", "__Pipe__")
                    lCellValue = Replace(lCellValue, "\", "__BarchSlash__")
                    lCellValue = Replace(lCellValue, ".", "__Period__")
                    lCellValue = Replace(lCellValue, ",", "__Comma__")
                    lCellValue = Replace(lCellValue, "/", "__ForwardSlash__")
                    lCellValue = Replace(lCellValue, "?", "__QuestionMark__")
                    lCellValue = Replace(lCellValue, "<", "__LessThan__")
                    lCellValue = Replace(lCellValue, ">", "__GreaterThan__")
                    lCellValue = Replace(lCellValue, ":", "__Colon__")
                    lCellValue = Replace(lCellValue, ";", "__SemiColon__")
                    lCellValue = Replace(lCellValue, " ", "__Space__")
                    ' When the box is checked, only column 4 is written; columns 2 and 3 keep
                    ' whatever they already held.
                    .Rows(e.RowIndex).Cells(4).Value = lCellValue
                Else
                    ' Unchecking sets columns 2, 3 and 4 to empty strings, so an unchecked row
                    ' keeps no encoded value.
                    .Rows(e.RowIndex).Cells(2).Value = ""
                    .Rows(e.RowIndex).Cells(3).Value = ""
                    .Rows(e.RowIndex).Cells(4).Value = ""
                End If
            End With

        End If
    End Sub

#End Region

End Class
