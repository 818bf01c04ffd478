''' <summary>
''' Removes the program of My programs selected in Form1's tree, unless a saved complex holds it.
''' </summary>
Public Class Form4

    Private Sub Form4_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        ' A complex holds the program when one of its lines is "4,0,<the program's index>".
        Label1.Text = Form1.TreeView1.SelectedNode.Text
        ListBox1.Items.Clear()
        For Each f As String In IO.Directory.GetFiles("profile")
            If IO.File.ReadAllLines(f).Contains("4,0," & Form1.TreeView1.SelectedNode.Index) Then
                ListBox1.Items.Add(IO.Path.GetFileNameWithoutExtension(f))
            End If
        Next
        Button1.Enabled = ListBox1.Items.Count = 0
        TextBox1.Visible = Not Button1.Enabled
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim names As New List(Of String)(IO.File.ReadAllLines("rubase/MP1.txt"))
        Dim freqs As New List(Of String)(IO.File.ReadAllLines("rubase/FMP1.txt"))
        names.RemoveAt(Form1.TreeView1.SelectedNode.Index)
        freqs.RemoveAt(Form1.TreeView1.SelectedNode.Index)
        Form2.write_mp(names, freqs)
        Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()
    End Sub

End Class
