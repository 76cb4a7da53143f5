Public Class frmSearchHistory
    ''' <summary>
    ''' The list is read again each time the window is shown, in the main text's font and colours.
    ''' </summary>
    Private Sub frmSearchHistory_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            TextBox1.Text = SearchHistory
            TextBox1.Font = frmMain.TextBox1.Font
            TextBox1.ForeColor = frmMain.TextBox1.ForeColor
            TextBox1.BackColor = frmMain.TextBox1.BackColor
        End If
    End Sub

    Private Sub TextBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.DoubleClick
        SearchForWordsAlreadyInTheList(TextBox1.SelectedText)
    End Sub
End Class
