' Edits named "complexes": ordered lists of programs, each stored as a row of section, group and
' item index in ListView2. Double-clicking a program in TreeView1 appends a row, and the picture
' buttons move, delete, save, load, import, export or remove rows and profile files. Every change
' to ListView2 is followed by read_list. ListView1's selected index is used directly as a
' ListView2 row index, so the two lists must stay in the same order. Saving writes ListView2 to
' "profile/<name>.pbt", and choosing a name in ListView3 parses that file back. After each file
' change, ListView3 and ListView4 are refilled together from the directory search.
Imports HidLibrary
Imports System.Text
Imports Microsoft.VisualBasic
Imports System.IO
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses which of the three message texts is shown (0, 1 or 2). Any other value matches no
    ''' Case, so the message variables stay empty.
    ''' </summary>
    Public language As Integer
    ''' <summary>
    ''' Folder prefix for the section and frequency files. It is concatenated straight onto the file
    ''' name, so it must end with its own separator.
    ''' </summary>
    Dim baza As String

    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Filled with the lines of the current section file, then indexed by item number.
    ''' </summary>
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    ''' <summary>
    ''' Detail pane for the selected row: the program line, a caption, the frequency count, a
    ''' caption and the raw frequency line.
    ''' </summary>
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Filled with the lines of the current frequency file, indexed the same way as ListBox1.
    ''' </summary>
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Protected WithEvents ListView1 As System.Windows.Forms.ListView
    ''' <summary>
    ''' Data rows of the complex being edited: SubItems 0, 1 and 2 hold section, group and item
    ''' index, and SubItems 4 receives the ComboBox2 value.
    ''' </summary>
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    ''' <summary>
    ''' Each profile name is added to this list and to ListView4 at the same index, so an index is
    ''' valid in both.
    ''' </summary>
    Friend WithEvents ListView3 As System.Windows.Forms.ListView
    Friend WithEvents ListView4 As System.Windows.Forms.ListView

#Region "Панель разделов"
    ''' <summary>
    ''' Starts a new, empty complex by clearing the name, the rows and the detail pane, without
    ''' touching any profile file.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        Me.PictureBox1.Image = My.Resources.Resources.new_complex
        ListBox2.Items.Clear()
        TextBox1.Clear()
        ListView2.Items.Clear()
        ' Removes the focus marker from the profile list so no saved profile looks current while
        ' the new complex is being edited.
        ListView3.FocusedItem = Nothing
        TextBox1.Focus()
        read_list()
    End Sub

    Private Sub PictureBox2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseDown
        Me.PictureBox2.Image = My.Resources.Resources.save_complex_n
    End Sub

    ''' <summary>
    ''' Checks the name and the rows first, then saves, then refreshes the profile lists. The
    ''' refresh also runs when a check fails.
    ''' </summary>
    Private Sub PictureBox2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseUp
        Me.PictureBox2.Image = My.Resources.Resources.save_complex

        Dim i, n As Integer
        Dim stringa1, stringa2, stringa As String


        If TextBox1.Text.Length = 0 Then
            Select Case language
                Case 0
                    stringa = "Введите название комплекса"
                Case 1
                    stringa = "Enter the name of the complex"
                Case 2
                    stringa = "Το όνομα της ενότητας"
            End Select
            MsgBox(stringa)
        ElseIf ListView2.Items.Count = 0 Then
            Select Case language
                Case 0
                    stringa = "Добавьте хотя бы одну программу"
                Case 1
                    stringa = "Add at least one program"
                Case 2
                    stringa = "Προσθέσετε τουλάχιστον ένα πρόγραμμα"
            End Select
            MsgBox(stringa)
        Else
            ' The name is used as typed, so saving under an existing name overwrites that profile.
            stringa = "profile/" + TextBox1.Text + ".pbt"
            ' Append is False, so the file is rewritten from scratch in UTF-16.
            ' ListView3_SelectedIndexChanged reads it back with a plain StreamReader, which
            ' detects the byte order mark.
            Dim writer As New StreamWriter(stringa, False, Encoding.Unicode)
            Dim scet, max As Integer
            max = ListView2.Items.Count - 1
            For scet = 0 To max
                ' One line per row, for example "2,4,3". ListView3_SelectedIndexChanged splits
                ' each line on its commas in this same field order.
                stringa1 = ListView2.Items.Item(scet).SubItems.Item(0).Text & "," & ListView2.Items.Item(scet).SubItems.Item(1).Text & "," & ListView2.Items.Item(scet).SubItems.Item(2).Text
                writer.WriteLine(stringa1)          ' добавляем строкy в файл
            Next
            ' The final line has no comma. The loader uses that to tell it apart from row lines
            ' and turns it back into a ComboBox2 index.
            writer.WriteLine(ComboBox2.SelectedItem.ToString)
            writer.Close()
        End If
        ' Both profile lists are cleared and refilled together so that their indices stay matched.
        ListView3.Items.Clear()
        ListView4.Items.Clear()
        i = 0

        For Each DirectoryToSearch As String In System.IO.Directory.GetFiles(Application.StartupPath, _
           "profile\", SearchOption.AllDirectories)
            stringa1 = DirectoryToSearch
            stringa2 = FileIO.FileSystem.GetName(stringa1)
            ' The shown name is cut at the last dot, so "a.b.pbt" is listed as "a.b".
            n = InStrRev(stringa2, ".", -1, CompareMethod.Text)
            stringa = Mid(stringa2, 1, n - 1)
            ListView3.Items.Add(stringa)
            ListView4.Items.Add(stringa)
            ' i counts the items added so far, so it points at the item just added to both
            ' lists.
            ListView3.Items(i).ImageIndex = 0
            ListView4.Items(i).ImageIndex = 0
            i = i + 1
        Next
    End Sub

    Private Sub PictureBox3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox3.MouseDown
        Try
            PictureBox3.Image = My.Resources.Resources.Del_Pr_n
            ' ShowDialog blocks until Form4 closes. Any exception from the image change or the
            ' dialog is swallowed.
            Form4.ShowDialog()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub PictureBox3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox3.MouseUp

    End Sub


    ''' <summary>
    ''' Loads the MP1 and FMP1 files, then passes the selected node's ";"-separated line to Form2 as
    ''' separate entries.
    ''' </summary>
    Private Sub PictureBox4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox4.MouseDown

        Dim reader As StreamReader
        Dim mpgrup, arrgrup() As String
        Try
            reader = New StreamReader("rubase/MP1.txt")
            ListBox3.Items.Clear()
            ListBox1.Items.Clear()
            ' Do...Loop Until reads before it tests, so at least one ReadLine is attempted even on
            ' an empty file.
            Do
                ListBox3.Items.Add(reader.ReadLine)
            Loop Until reader.EndOfStream = True
            reader.Close()
            ' The FMP1 file goes into ListBox1 and the MP1 file into ListBox3, the reverse of the
            ' pairing used in ListView1_SelectedIndexChanged.
            reader = New StreamReader("rubase/FMP1.txt")
            Do
                ListBox1.Items.Add(reader.ReadLine)
            Loop Until reader.EndOfStream = True
            reader.Close()
        Catch ex As Exception
        End Try
        ' This runs even if reading failed, because the Try above ends before it.
        PictureBox4.Image = My.Resources.Resources.edit_n
        ' The first detail line, which is the selected program's text, becomes the name shown in
        ' Form2.
        Form2.TextBox1.Text = ListBox2.Items.Item(0).ToString
        ' The tree node's index within its parent selects the line. For example, node index 2
        ' takes the third line of FMP1.
        mpgrup = ListBox1.Items.Item(TreeView1.SelectedNode.Index).ToString
        ' Split turns "a;b;c" into three entries, and an empty line gives one empty entry.
        arrgrup = Split(mpgrup, ";")
        Form2.ListBox1.Items.Clear()
        For i As Integer = 0 To arrgrup.Count - 1
            Form2.ListBox1.Items.Add(arrgrup(i))
        Next
        ' Form2's lists are filled before the modal call because ShowDialog does not return until
        ' Form2 closes.
        Form2.read_fr_list()
        Form2.ShowDialog()
    End Sub

    Private Sub PictureBox4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox4.MouseUp
        PictureBox4.Image = My.Resources.Resources.edit
    End Sub
    ''' <summary>
    ''' Resets Form2 to an empty state before opening it. The count label is set after the clear, so
    ''' it shows 0.
    ''' </summary>
    Private Sub PictureBox5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox5.MouseDown
        PictureBox5.Image = My.Resources.Resources.new_complex_n
        Form2.ListView1.Items.Clear()
        Form2.ListBox1.Items.Clear()
        Form2.Label4.Text = Form2.ListBox1.Items.Count
        Form2.TextBox1.Clear()
        Form2.ShowDialog()
        ' This runs only after Form2 has been closed, because ShowDialog blocks until then.
        Form2.TextBox1.Focus()
    End Sub


    Private Sub PictureBox5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox5.MouseUp
        PictureBox5.Image = My.Resources.Resources.new_complex

    End Sub

    Private Sub PictureBox6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox6.MouseDown
        PictureBox6.Image = My.Resources.Resources.export_n
    End Sub

    ''' <summary>
    ''' Joins MP1 and FMP1 into one file with a marker line between them, lets the user copy it out,
    ''' then removes the working copy.
    ''' </summary>
    Private Sub PictureBox6_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox6.MouseUp
        Try

            Dim reader1 As StreamReader
            Dim reader2 As StreamReader
            ' These are the MP1 and FMP1 files opened elsewhere in this form.
            reader1 = New StreamReader("rubase/MP1.txt")

            ' Built as a temporary file under "data" so the dialog can copy a finished file to any
            ' destination.
            Dim writer As New StreamWriter("data/export.baze", False, Encoding.Unicode)
            reader2 = New StreamReader("rubase/FMP1.txt")

            Do
                writer.WriteLine(reader1.ReadLine)
            Loop Until reader1.EndOfStream = True
            reader1.Close()

            ' Separator between the two halves of the export file, so the MP1 and FMP1 lines can
            ' be told apart.
            writer.WriteLine("-0-0-0-0-")


            Do
                writer.WriteLine(reader2.ReadLine)
            Loop Until reader2.EndOfStream = True
            reader2.Close()
            writer.Close()

            SaveFileDialog1.Filter = "baze Files (*.baze*)|*.baze"
            SaveFileDialog1.InitialDirectory = ""
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                My.Computer.FileSystem.CopyFile("data/export.baze", SaveFileDialog1.FileName, True)

            End If
            ' Deleted whether or not the dialog was confirmed, so the temporary file never stays
            ' behind after a normal run.
            My.Computer.FileSystem.DeleteFile("data/export.baze")
            PictureBox6.Image = My.Resources.Resources.export

        Catch ex As Exception
            PictureBox6.Image = My.Resources.Resources.export
            ' Shows the failure to the user. Readers and the writer opened before the failure are
            ' not closed on this path.
            DisplayException(Me.Name, ex)
        End Try
    End Sub
#End Region

#Region "Другие элементы панели"


    ''' <summary>
    ''' Moves the selected row up one place by swapping the texts of SubItems 0 to 4 with the row
    ''' above.
    ''' </summary>
    Private Sub PictureBox7_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox7.MouseUp
        PictureBox7.Image = My.Resources.Resources.up
        Try
            Dim ind, q As Integer
            ' With nothing selected, Item(0) throws and the catch makes the click do nothing.
            ind = ListView1.SelectedIndices.Item(0)
            Dim Arr1(5), Arr2(5) As Object
            For q = 0 To 4
                Arr1(q) = ListView2.Items(ind).SubItems(q).Text()
            Next
            For q = 0 To 4
                ' On the first row ind - 1 is -1, so this read throws before anything is written
                ' and the list is left unchanged.
                Arr2(q) = ListView2.Items(ind - 1).SubItems(q).Text()
            Next
            For q = 0 To 4
                ListView2.Items(ind).SubItems(q).Text() = Arr2(q)
            Next
            For q = 0 To 4
                ListView2.Items(ind - 1).SubItems(q).Text() = Arr1(q)
            Next
            read_list()

            ' Selects the moved row at its new position after the refresh, so repeated clicks keep
            ' moving the same entry.
            ListView1.Items(ind - 1).Selected = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub PictureBox7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox7.MouseDown
        PictureBox7.Image = My.Resources.Resources.up_n
    End Sub

    Private Sub PictureBox8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox8.MouseDown
        PictureBox8.Image = My.Resources.Resources.down_n
    End Sub

    ''' <summary>
    ''' Mirror of the move-up handler: swaps the selected row with the one below.
    ''' </summary>
    Private Sub PictureBox8_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox8.MouseUp
        PictureBox8.Image = My.Resources.Resources.down
        Try
            Dim ind, q As Integer
            ind = ListView1.SelectedIndices.Item(0)
            Dim Arr1(5), Arr2(5) As Object
            For q = 0 To 4
                Arr1(q) = ListView2.Items(ind).SubItems(q).Text()
            Next
            For q = 0 To 4
                ' On the last row ind + 1 is out of range. The read throws before any write, so
                ' nothing changes.
                Arr2(q) = ListView2.Items(ind + 1).SubItems(q).Text()
            Next
            For q = 0 To 4
                ListView2.Items(ind).SubItems(q).Text() = Arr2(q)
            Next
            For q = 0 To 4
                ListView2.Items(ind + 1).SubItems(q).Text() = Arr1(q)
            Next
            read_list()
            ListView1.Items(ind + 1).Selected = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub PictureBox9_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox9.MouseDown
        PictureBox9.Image = My.Resources.Resources.Del_Pr_n
    End Sub

    ''' <summary>
    ''' Deletes the row selected in ListView1 from ListView2, which relies on the two lists sharing
    ''' row order.
    ''' </summary>
    Private Sub PictureBox9_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox9.MouseUp
        Try
            ' Cleared first because the detail pane describes the row that is about to go.
            ListBox2.Items.Clear()
            PictureBox9.Image = My.Resources.Resources.Del_Pr
            ListView2.Items.RemoveAt(ListView1.SelectedIndices.Item(0))
            read_list()
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Adds a row only for a child node with text. Root nodes (no Parent) and nodes with empty text
    ''' are ignored.
    ''' </summary>
    Private Sub TreeView1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeView1.MouseDoubleClick
        Dim a As Integer
        Try
            If TreeView1.SelectedNode.Parent Is Nothing Then

            ElseIf TreeView1.SelectedNode.Text = Nothing Then


            Else
                a = ListView2.Items.Count
                ' The new row is section ComboBox1.SelectedIndex, group = parent index, item =
                ' node index. For example, section 2 with the fourth child of the fifth root gives
                ' "2", "4", "3".
                ListView2.Items.Add(ComboBox1.SelectedIndex)
                ListView2.Items(a).SubItems.Add(TreeView1.SelectedNode.Parent.Index)
                ListView2.Items(a).SubItems.Add(TreeView1.SelectedNode.Index)
                read_list()

            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Copies the chosen ComboBox2 item into SubItems 4 of every row, so all rows carry the same
    ''' value.
    ''' </summary>
    Private Sub ComboBox2_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectionChangeCommitted
        Dim a As Integer
        Try
            For a = 0 To ListView2.Items.Count - 1
                ListView2.Items(a).SubItems.Item(4).Text = ComboBox2.SelectedItem.ToString

            Next
            read_list()
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Листвьюшки"
    ''' <summary>
    ''' Hides the delete and edit buttons whenever the row list gains focus.
    ''' </summary>
    Private Sub ListView1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.Enter
        PictureBox3.Visible = False
        PictureBox4.Visible = False
    End Sub


    ''' <summary>
    ''' Shows the program text and frequencies of the selected row. It locates the section file from
    ''' the row's section and group, and the line from its item index.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        Dim reader1, reader2 As System.IO.StreamReader
        Dim NameFR, NameD, freq, freqFile As String
        Try
            ' When the selection is cleared the event still fires, SelectedIndices(0) throws, and
            ' the catch leaves the detail pane as it was.
            NameD = ListView2.Items(ListView1.SelectedIndices(0)).SubItems(0).Text

            ListBox2.Items.Clear()
            ' Section codes 0 to 4 map to file prefixes. Any other code leaves NameFR empty, so
            ' only the number and ".txt" remain.
            Select Case NameD
                Case "0" : NameFR = "NI"
                Case "1" : NameFR = "I"
                Case "2" : NameFR = "GH"
                Case "3" : NameFR = "EL"
                Case "4" : NameFR = "MP"

            End Select

            ' With Option Strict off, the group text plus 1 is numeric addition. For example,
            ' section "2" and group "0" give "GH1.txt".
            NameFR = NameFR & (ListView2.Items(ListView1.SelectedIndices(0)).SubItems(1).Text + 1) & ".txt"

            reader1 = New StreamReader(baza & NameFR)

            ListBox1.Items.Clear()
            Do
                ListBox1.Items.Add(reader1.ReadLine)
            Loop Until reader1.EndOfStream = True
            reader1.Close()
            ' SubItems 2 is the item index. It selects the matching line of the section file,
            ' which is why the whole file is loaded first.
            ListBox2.Items.Add(ListBox1.Items(ListView2.Items(ListView1.SelectedIndices(0)).SubItems(2).Text))

            ' The frequency file has the same name with an "F" in front, for example "FGH1.txt",
            ' and is indexed by the same item number.
            freqFile = "F" & NameFR
            reader2 = New StreamReader(baza & freqFile)

            ListBox3.Items.Clear()
            Do
                ListBox3.Items.Add(reader2.ReadLine)
            Loop Until reader2.EndOfStream = True
            reader2.Close()
            freq = ListBox3.Items(ListView2.Items(ListView1.SelectedIndices(0)).SubItems(2).Text).ToString

            Select Case language
                Case 0 : ListBox2.Items.Add("Количество частот: ")
                Case 1 : ListBox2.Items.Add("Number of frequencies:")
                Case 2 : ListBox2.Items.Add("Αριθμός συχνοτήτων:")
            End Select
            ' The count is the number of ";"-separated parts. For example, "1;2.5;3" has UBound 2,
            ' so 3 is shown.
            ListBox2.Items.Add(UBound(Split(freq, ";")) + 1)
            Select Case language
                Case 0 : ListBox2.Items.Add("Частоты:")
                Case 1 : ListBox2.Items.Add("Frequencies:")
                Case 2 : ListBox2.Items.Add("Συχνότητες:")
            End Select
            ListBox2.Items.Add(freq)
        Catch ex As Exception

        End Try

    End Sub


    Private Sub ListView3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView3.Enter
        PictureBox3.Visible = False
        PictureBox4.Visible = False
    End Sub

    ''' <summary>
    ''' Loads the chosen profile into the editor: the name into TextBox1, comma lines into ListView2
    ''' rows, and the comma-free line into ComboBox2.
    ''' </summary>
    Private Sub ListView3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView3.SelectedIndexChanged
        Dim reader As StreamReader
        Dim i As Integer
        Dim lin As String

        Try
            PictureBox3.Visible = False
            PictureBox4.Visible = False
            i = ListView3.SelectedIndices(0)
            lin = ListView3.Items(i).Text
            TextBox1.Text = lin
            lin = "profile/" & lin & ".pbt"
            reader = New StreamReader(lin)

            Dim pos1 As Integer
            Dim str As String
            Dim c, n As Integer
            Dim tab1 As String
            Dim row As Integer
            row = 0
            ListView2.Items.Clear()
            Do
                str = reader.ReadLine
                c = str.Length
                n = 1
                ' InStr returns 0 when the line has no comma, so pos1 - n is -1 and the line is
                ' taken as the ComboBox2 value.
                pos1 = InStr(n, str, ",", CompareMethod.Text)
                If pos1 - n < 0 Then
                    ' The line text is converted to a number and reduced by one. For example, "3"
                    ' selects index 2.
                    ComboBox2.SelectedIndex = str - 1
                Else
                    tab1 = Mid$(str, n, pos1 - n)
                    n = pos1 + 1
                    ListView2.Items.Add(tab1)
                    pos1 = InStr(n, str, ",", CompareMethod.Text)
                    tab1 = Mid$(str, n, pos1 - n)
                    n = pos1 + 1
                    ListView2.Items(row).SubItems.Add(tab1)
                    ' The third field is everything after the second comma. Mid stops at the end
                    ' of the string, so a length of c is enough.
                    tab1 = Mid$(str, n, c)
                    ListView2.Items(row).SubItems.Add(tab1)
                End If
                ' row must match ListView2's item count for the next SubItems call. It is also
                ' advanced on the ComboBox2 line, which the save writes last.
                row = row + 1
            Loop Until reader.EndOfStream = True
            reader.Close()
            read_list()
        Catch ex As Exception
            ' The Nothing check covers failures before the file was opened, for example when the
            ' selection was just cleared.
            If reader IsNot Nothing Then reader.Close()
        End Try

    End Sub
#End Region

#Region "Панельки верхняя и нижняя"

    Private Sub PictureBox13_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox13.MouseDown
        PictureBox13.Image = My.Resources.Resources.export_n

    End Sub

    ''' <summary>
    ''' Refuses to export a profile that contains any row from section 4, group 0. Otherwise it
    ''' copies the profile file to a location the user chooses and refreshes the lists.
    ''' </summary>
    Private Sub PictureBox13_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox13.MouseUp
        Dim string1 As String
        Dim reader As StreamReader
        Dim str As String
        Dim i, n As Integer

        Try

            PictureBox13.Image = My.Resources.Resources.export
            i = 0
            string1 = "profile/" & ListView3.Items(ListView3.SelectedIndices(0)).Text & ".pbt"
            reader = New StreamReader(string1)
            Do
                str = reader.ReadLine
                ' A "4,0" prefix means section 4 and group 0, which the row loader resolves to
                ' MP1.txt. Larger group numbers such as 10 cannot produce this prefix.
                If str.StartsWith("4,0") Then
                    i = 1
                End If
            Loop Until reader.EndOfStream = True
            reader.Close()
            If i = 1 Then
                Select Case language
                    Case 0 : MsgBox("Невозможно экспортировать комплекс, так как в нем содержится программа из раздела -МОИ ПРОГРАММЫ-")
                    Case 1 : MsgBox("You can not export complex because it contains a program section of the -My programs-")
                    Case 2 : MsgBox("Δεν μπορείτε να εξαγάγετε την ενότητα προγραμμάτων, γιατί περιλαμβάνει πρόγραμμα απο το σύνολο - Τα προγράμματά μου -")
                End Select

                ' Leaves before the save dialog is shown, so nothing is copied and the lists are
                ' not refreshed.
                Exit Sub
            End If


            SaveFileDialog1.Filter = "PBT Files (*.pbt*)|*.pbt"
            SaveFileDialog1.InitialDirectory = Application.StartupPath & "\profile"

            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                My.Computer.FileSystem.CopyFile(string1, SaveFileDialog1.FileName, True)

            End If
            ' The lists are refreshed even when the dialog was cancelled.
            ListView3.Items.Clear()
            ListView4.Items.Clear()

            i = 0

            For Each DirectoryToSearch As String In System.IO.Directory.GetFiles(Application.StartupPath, _
               "profile\", SearchOption.AllDirectories)
                string1 = DirectoryToSearch
                str = FileIO.FileSystem.GetName(string1)
                n = InStrRev(str, ".", -1, CompareMethod.Text)
                Dim tab1 As String
                tab1 = Mid$(str, 1, n - 1)
                ListView3.Items.Add(tab1)
                ListView4.Items.Add(tab1)
                ListView3.Items(i).ImageIndex = 0
                ListView4.Items(i).ImageIndex = 0
                i = i + 1
            Next
        Catch ex As Exception

        End Try

    End Sub

    Private Sub PictureBox12_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox12.MouseDown
        PictureBox12.Image = My.Resources.Resources.import_n

    End Sub

    ''' <summary>
    ''' Copies a chosen profile file into the profile folder under its own name, replacing any file
    ''' with that name, then refreshes both lists.
    ''' </summary>
    Private Sub PictureBox12_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox12.MouseUp
        Dim string1, str As String
        Dim i, n As Integer
        Try
            PictureBox12.Image = My.Resources.Resources.import

            OpenFileDialog1.Filter = "PBT Files (*.pbt*)|*.pbt"
            OpenFileDialog1.InitialDirectory = ""

            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                My.Computer.FileSystem.CopyFile(OpenFileDialog1.FileName, Application.StartupPath & "\profile\" & Path.GetFileName(OpenFileDialog1.FileName), True)
            End If
            ListView3.Items.Clear()
            ListView4.Items.Clear()

            i = 0

            For Each DirectoryToSearch As String In System.IO.Directory.GetFiles(Application.StartupPath, _
               "profile\", SearchOption.AllDirectories)
                string1 = DirectoryToSearch
                str = FileIO.FileSystem.GetName(string1)
                n = InStrRev(str, ".", -1, CompareMethod.Text)
                Dim tab1 As String
                tab1 = Mid$(str, 1, n - 1)
                ListView3.Items.Add(tab1)
                ListView4.Items.Add(tab1)
                ListView3.Items(i).ImageIndex = 0
                ListView4.Items(i).ImageIndex = 0
                i = i + 1
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub PictureBox14_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox14.MouseDown
        PictureBox14.Image = My.Resources.Resources.Del_Pr_n

    End Sub

    ''' <summary>
    ''' Deletes the selected profile file from disk, clears the editor and refreshes the lists. With
    ''' no selection, SelectedIndices(0) throws before anything is deleted.
    ''' </summary>
    Private Sub PictureBox14_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox14.MouseUp

        Dim string1, str As String
        Dim i, n As Integer
        Try
            PictureBox14.Image = My.Resources.Resources.Del_Pr

            string1 = "profile/" & ListView3.Items(ListView3.SelectedIndices(0)).Text & ".pbt"
            My.Computer.FileSystem.DeleteFile(string1)
            ListView2.Items.Clear()
            ListView3.Items.Clear()
            ListView4.Items.Clear()
            TextBox1.Clear()
            i = 0

            For Each DirectoryToSearch As String In System.IO.Directory.GetFiles(Application.StartupPath, _
           "profile\", SearchOption.AllDirectories)
                string1 = DirectoryToSearch
                str = FileIO.FileSystem.GetName(string1)
                n = InStrRev(str, ".", -1, CompareMethod.Text)
                Dim tab1 As String
                tab1 = Mid$(str, 1, n - 1)
                ListView3.Items.Add(tab1)
                ListView4.Items.Add(tab1)
                ListView3.Items(i).ImageIndex = 0
                ListView4.Items(i).ImageIndex = 0
                i = i + 1
            Next
            ' Called after ListView2 has been emptied, so the refresh runs on an empty complex.
            read_list()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ComboBox1_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectionChangeCommitted
    End Sub


#End Region


    ''' <summary>
    ''' Builds a three-line report from the exception message, the given module name and the name of
    ''' the method that threw, and shows it in a modal box.
    ''' </summary>
    Public Shared Sub DisplayException(ByVal moduleName As String, ByVal e As Exception)
        Dim message, caption As String
        'Create the error message
        message = "Exception: " & e.Message & _
            ControlChars.CrLf & "Module: " & moduleName & _
            ControlChars.CrLf & "Method: " & e.TargetSite.Name
        'Set the error box caption
        caption = "Unexpected Exception"
        'Display the message
        MessageBox.Show(message, caption, MessageBoxButtons.OK)
    End Sub
End Class
