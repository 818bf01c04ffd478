''' <summary>
''' The program editor of My programs. ListBox1 holds the program's frequencies as text and
''' ListView1 shows them; Form3 adds or changes one, the Delete key removes the selected one.
''' </summary>
Public Class Form2

    ' The line of MP1.txt and FMP1.txt that Save replaces; -1 appends a new program.
    Dim line As Integer = -1

    ''' <summary>
    ''' Rebuilds ListView1 and Label4 from ListBox1. Form1 calls it before it opens the dialog to
    ''' edit the program selected in TreeView1, so that program's line is the one Save replaces.
    ''' </summary>
    Public Sub read_fr_list()
        If Not Visible Then line = Form1.TreeView1.SelectedNode.Index
        ListView1.Items.Clear()
        For i As Integer = 0 To ListBox1.Items.Count - 1
            ListView1.Items.Add((i + 1).ToString).SubItems.Add(ListBox1.Items(i).ToString)
        Next
        Label4.Text = ListBox1.Items.Count
    End Sub

    Private Sub ListView1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseUp
        ' A double click on a row opens its frequency for change, below the rows an empty one to
        ' add. MouseDoubleClick is not raised below the rows, so the release of the second press
        ' is taken: a dialog shown while that press is down keeps Mono's click count at 2. The list
        ' takes back the focus after the dialog, for the Delete key.
        If e.Clicks <> 2 Then Exit Sub
        Dim item As ListViewItem = ListView1.GetItemAt(e.X, e.Y)
        If item Is Nothing Then
            Form3.index = -1
            Form3.TextBox1.Clear()
        Else
            Form3.index = item.Index
            Form3.TextBox1.Text = ListBox1.Items(item.Index).ToString
        End If
        Form3.ShowDialog()
        ListView1.Focus()
    End Sub

    Private Sub ListView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyDown
        If e.KeyCode = Keys.Delete AndAlso ListView1.SelectedIndices.Count > 0 Then
            ListBox1.Items.RemoveAt(ListView1.SelectedIndices(0))
            read_fr_list()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim names As New List(Of String)(IO.File.ReadAllLines("rubase/MP1.txt"))
        Dim freqs As New List(Of String)(IO.File.ReadAllLines("rubase/FMP1.txt"))
        Dim fr As String = String.Join(";", ListBox1.Items.Cast(Of Object))
        If line < 0 Then
            names.Add(TextBox1.Text)
            freqs.Add(fr)
        Else
            names(line) = TextBox1.Text
            freqs(line) = fr
        End If
        write_mp(names, freqs)
        Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()
    End Sub

    Private Sub Form2_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        line = -1
    End Sub

    ''' <summary>
    ''' Writes My programs to rubase/ in UTF-16, copies the files to enbase/ and grbase/ and
    ''' reloads Form1's tree, as the .baze import does.
    ''' </summary>
    Public Shared Sub write_mp(ByVal names As List(Of String), ByVal freqs As List(Of String))
        IO.File.WriteAllLines("rubase/MP1.txt", names, System.Text.Encoding.Unicode)
        IO.File.WriteAllLines("rubase/FMP1.txt", freqs, System.Text.Encoding.Unicode)
        For Each b As String In {"enbase/", "grbase/"}
            My.Computer.FileSystem.CopyFile("rubase/MP1.txt", b & "MP1.txt", True)
            My.Computer.FileSystem.CopyFile("rubase/FMP1.txt", b & "FMP1.txt", True)
        Next
        Form1.ComboBox1.SelectedIndex = 0
        Form1.ComboBox1.SelectedIndex = 4
        Form1.TreeView1.Nodes(0).Expand()
    End Sub

End Class
