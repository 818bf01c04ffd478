' Highlights tree nodes that match the search box and imports a .baze file into the program's base
' files. Each search edit resets highlights, then either collapses the tree or expands it and
' marks every node below the top level whose text contains the search text. Import copies the
' chosen file next to the program and splits it at a separator line into two temporary files. It
' appends them to the rubase files only when both halves have the same line count, then copies
' those files over the enbase and grbase ones.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Zoek"
    Private Sub FindByText()
        Dim tn As TreeNode
        For Each tn In TreeView1.Nodes
            FindRecursive(tn)
        Next
    End Sub

    ''' <summary>
    ''' Depth-first walk that tests only the children of the node passed in, so top-level nodes are
    ''' never highlighted themselves.
    ''' </summary>
    Private Sub FindRecursive(ByVal tNode As TreeNode)
        Dim tn As TreeNode
        For Each tn In tNode.Nodes
            ' InStr returns a 1-based position or 0 when absent, and Text comparison ignores case,
            ' so searching "pp" in "Apple" gives 2.
            If InStr(tn.Text, TextBox2.Text, CompareMethod.Text) > 0 Then
                tn.BackColor = Color.Yellow
            End If
            FindRecursive(tn)
        Next
    End Sub

    Private Sub TextBox2_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox2.TextChanged
        ClearBackColor()
        ' An empty search box collapses the tree instead of searching.
        If TextBox2.Text.Length > 0 Then
            TreeView1.ExpandAll()
            FindByText()
        Else
            TreeView1.CollapseAll()
        End If
    End Sub
#End Region
#Region "imp/exp"
    Private Sub TextBox1_Enter(sender As System.Object, e As System.EventArgs) Handles TextBox1.Enter
        PictureBox3.Visible = False
        PictureBox4.Visible = False
    End Sub

    Private Sub PictureBox16_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox16.MouseDown
        ' The pressed image stays until MouseUp restores it, whether or not a file was imported.
        PictureBox16.Image = My.Resources.Resources.import_n
    End Sub
    Private Sub PictureBox16_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox16.MouseUp
        OpenFileDialog1.Filter = "baze Files (*.baze*)|*.baze"
        OpenFileDialog1.InitialDirectory = ""
        If (OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            My.Computer.FileSystem.CopyFile(OpenFileDialog1.FileName, _
        Application.StartupPath & "/import.baze", True)
            Dim s As Object
            Dim i, j As Integer
            Dim sr As New IO.StreamReader("import.baze")
            Dim reader As IO.StreamReader
            Dim readerF As IO.StreamReader

            Dim mp1 As New IO.StreamWriter("importMP1.txt", False, System.Text.Encoding.Unicode) 'import mp1
            Dim fmp1 As New IO.StreamWriter("importFMP1.txt", False, System.Text.Encoding.Unicode) ' import fmp1

            ' Lines go to importMP1 until the first separator line, then to importFMP1. The
            ' separator itself is never written, and later separators are dropped too.
            Dim wr As IO.StreamWriter = mp1
            Do
                s = sr.ReadLine()
                If s = "-0-0-0-0-" Then
                    wr = fmp1
                Else
                    wr.WriteLine(s)
                End If
            Loop Until sr.EndOfStream

            sr.Close()
            mp1.Close()
            fmp1.Close()
            'проверка на битый файл
            reader = New IO.StreamReader("importMP1.txt")
            readerF = New IO.StreamReader("importFMP1.txt")
            i = 0
            j = 0

            ' Do...Loop Until reads before testing for the end, so an empty file still counts as
            ' one line.
            Do
                reader.ReadLine()
                i = i + 1
            Loop Until reader.EndOfStream
            reader.Close()

            Do
                readerF.ReadLine()
                j = j + 1
            Loop Until readerF.EndOfStream
            readerF.Close()
            ' The two halves must pair line for line. For example, 3 lines before the separator
            ' and 3 after pass this check. On a mismatch nothing is appended and the temporary
            ' files are left in place.
            If i = j Then
                Dim reader1 As New IO.StreamReader("importMP1.txt")
                ' True opens the base file for appending, so existing entries are kept.
                Dim writer As New IO.StreamWriter("rubase/MP1.txt", True, System.Text.Encoding.Unicode)

                Do
                    ' Read a line and write it to the base file.
                    writer.WriteLine(reader1.ReadLine())
                    ' Test for EOF to exit loop.
                Loop Until reader1.EndOfStream

                reader1.Close()
                writer.Close()

                Dim readerF1 As New IO.StreamReader("importFMP1.txt")
                Dim fwriter As New IO.StreamWriter("rubase/FMP1.txt", True, System.Text.Encoding.Unicode)

                Do
                    fwriter.WriteLine(readerF1.ReadLine())

                Loop Until readerF1.EndOfStream

                readerF1.Close()
                fwriter.Close()

                ' The Russian base overwrites the English and Greek copies, so all three end up
                ' identical.
                My.Computer.FileSystem.CopyFile("rubase/MP1.txt", "enbase/MP1.txt", True)
                My.Computer.FileSystem.CopyFile("rubase/MP1.txt", "grbase/MP1.txt", True)
                My.Computer.FileSystem.CopyFile("rubase/FMP1.txt", "enbase/FMP1.txt", True)
                My.Computer.FileSystem.CopyFile("rubase/FMP1.txt", "grbase/FMP1.txt", True)

                My.Computer.FileSystem.DeleteFile("import.baze")
                My.Computer.FileSystem.DeleteFile("importMP1.txt")
                My.Computer.FileSystem.DeleteFile("importFMP1.txt")

                ' Switching through 0 makes setting 4 a real change, so the selection-changed
                ' handling runs even if 4 was already selected.
                ComboBox1.SelectedIndex = 0
                ComboBox1.SelectedIndex = 4

                TreeView1.Nodes(0).Expand() 'открываем root
            Else
                ' Only language values 0 to 2 show a message.
                Select Case language
                    Case 0
                        MsgBox("Импортируемый файл поврежден")
                    Case 1
                        MsgBox("The imported file is corrupted")
                    Case 2
                        MsgBox("Το εισαγόμενο αρχείο είναι κατεστραμμένο")
                End Select
            End If

        End If
        PictureBox16.Image = My.Resources.Resources.import
    End Sub

#End Region

End Class
