''' <summary>
''' One frequency of the program in Form2, in Hz.
''' </summary>
Public Class Form3

    ' The row of Form2's list that the frequency replaces; -1 adds it.
    Public index As Integer

    Private Sub Form3_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Visible Then TextBox1.Select()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If index < 0 Then
            Form2.ListBox1.Items.Add(TextBox1.Text)
        Else
            Form2.ListBox1.Items(index) = TextBox1.Text
        End If
        Form2.read_fr_list()
        Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()
    End Sub

End Class
