' Main window of a program that browses frequency programs kept as text files under baza and
' builds a timed session list from them. The category picked in ComboBox1 maps to a prefix (NI, I,
' GH, EL, MP): prefix.txt lists the groups, prefixN.txt lists the entries of group N, and
' FprefixN.txt holds each entry's frequency line, fields split by ";", in the same line order.
' Load reads the language index, fills the tree and session list, and lists the profile files.
' Selecting a tree leaf loads that group's two files and shows the entry's frequencies. The shared
' language value picks both the UI strings and the tab images.
Imports System
Imports System.Threading.Thread
Imports System.IO.Ports


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ListBox5 As System.Windows.Forms.ListBox
    Friend WithEvents ListView5 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListBox6 As System.Windows.Forms.ListBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ShapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape8 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents LineShape9 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents ShapeContainer4 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape10 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents LineShape11 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox


    ''' <summary>
    ''' Rebuilds ListView1 from ListView2, whose rows hold a category index as text, a 0-based group
    ''' index in column 1 and an entry index in column 2. Each row gains a frequency count and a
    ''' duration, and Label17 shows the summed session time.
    ''' </summary>
    Sub read_list()
        Dim n, i, m, u As Integer
        Dim fileString As String
        Dim total As UInteger
        Dim d, s As Object
        Dim t As String

        n = ListView2.Items.Count
        ListView1.Items.Clear()
        For i = 0 To n - 1

            d = ListView2.Items.Item(i).Text
            ' A category outside 0-4 leaves fileString unchanged from the row before; on the first
            ' row it is still Nothing, so the name becomes just the number plus ".txt".
            Select Case d
                Case 0
                    fileString = "NI"
                Case 1
                    fileString = "I"
                Case 2
                    fileString = "GH"
                Case 3
                    fileString = "EL"
                Case 4
                    fileString = "MP"
            End Select
            ' "+ 1" with a string operand adds numerically, turning the 0-based group into the
            ' 1-based file number: category "0" and group "2" give "NI3.txt", and the frequency
            ' file becomes "FNI3.txt".
            fileString = fileString & (ListView2.Items.Item(i).SubItems(1).Text + 1) & ".txt" '!!!не трогать
            Dim cfile As New System.IO.StreamReader(baza + fileString)
            ListBox1.Items.Clear()
            ' The loop reads once before it tests EndOfStream, so ReadLine is called at least once
            ' even for an empty file.
            Do
                ListBox1.Items.Add(cfile.ReadLine)
            Loop While Not cfile.EndOfStream
            cfile.Close()
            Dim df As String
            df = "F" + fileString

            Dim dfile As New System.IO.StreamReader(baza + df)
            ListBox3.Items.Clear()
            Do
                ListBox3.Items.Add(dfile.ReadLine)
            Loop While Not dfile.EndOfStream
            dfile.Close()


            ' The entry index picks that entry's frequency line; UBound of the ";" split plus one
            ' is the field count, so "1.2;3.4;5" gives 3, and an empty line gives 1.
            s = ListBox3.Items.Item(ListView2.Items.Item(i).SubItems(2).Text)
            ListView2.Items.Item(i).SubItems.Add(UBound(Split(s, ";")) + 1)


            ' Every row takes its duration from the current ComboBox2 selection, which Load sets
            ' to index 2 before calling this. Columns 3 and 4 read below are these two added
            ' sub-items, as long as the row arrived with three columns.
            ListView2.Items.Item(i).SubItems.Add(ComboBox2.SelectedItem)

            ListView1.Items.Add(i + 1)

            ListView1.Items(i).SubItems.Add(ListBox1.Items.Item(ListView2.Items.Item(i).SubItems(2).Text))
            ListView1.Items(i).SubItems.Add(ListView2.Items.Item(i).SubItems(3).Text)
            t = ListView2.Items.Item(i).SubItems(4).Text
            ' The duration is taken as minutes and shown as hours:minutes:00; Int floors, so 125
            ' becomes "02:05:00".
            t = (Int(t / 60).ToString("00")) + ":" + (t - (Int(t / 60) * 60)).ToString("00") + ":00"
            ListView1.Items(i).SubItems.Add(t)

        Next
        '-----------Счетчик-------------
        m = ListView1.Items.Count
        For u = 0 To m - 1
            ' Each duration string is converted implicitly as it is added to the unsigned total.
            total = total + ListView2.Items.Item(u).SubItems(4).Text
        Next

        If m > 0 Then
            ' Three minutes are added for each gap between consecutive rows: durations of 10 and
            ' 20 give 30 + 3 = 33, shown as "00:33:00".
            total = total + ((m - 1) * 3)
        End If


        Label17.Text = Int(total / 60).ToString("00") + ":" + (total - (Int(total / 60) * 60)).ToString("00") + ":00"


    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim bytes As Byte()
        Dim readfile As String
        Dim fileString As String
        Dim i As Integer
        ' The first byte of language.ini is the language index: 0 Russian, 1 English, 2 Greek. An
        ' empty file makes bytes(0) throw.
        bytes = My.Computer.FileSystem.ReadAllBytes(Application.StartupPath + "\language.ini")
        language = bytes(0)
        ' Setting ComboBox1's index from -1 to 0 raises SelectedIndexChanged, which already fills
        ' the tree for category NI; the Clear calls below drop that before the tree is filled
        ' again here.
        ComboBox3.SelectedIndex = language
        ComboBox1.SelectedIndex = 0
        ComboBox2.SelectedIndex = 2


        TreeView1.Nodes.Clear()
        ListBox2.Items.Clear()
        ListView1.Items.Clear()


        ' The image list holds eight images per language: 0-3 are the selected look of tabs 1-4
        ' and 4-7 their plain look. With language 1, tab 1 starts on image 8 and tab 2 on 13.
        TabPage1.ImageIndex = 0 + language * 8
          TabPage2.ImageIndex = 5 + language * 8
          TabPage3.ImageIndex = 6 + language * 8
        TabPage4.ImageIndex = 7 + language * 8

        fileString = "NI"
        Dim sfile As New System.IO.StreamReader(baza + fileString + ".txt")
        i = 0
        ' Each line of NI.txt becomes a top-level node, and i counts them so the loop below opens
        ' exactly NI1.txt to NIi.txt.
        Do
            readfile = sfile.ReadLine
            TreeView1.Nodes.Add(readfile)

            i = i + 1
        Loop While Not sfile.EndOfStream
        sfile.Close()

        Dim j As Integer
        Dim s1 As String
        For j = 0 To i - 1

            s1 = fileString & (j + 1) & ".txt"
            Dim sfile2 As New System.IO.StreamReader(baza + s1)
            Do
                readfile = sfile2.ReadLine
                TreeView1.Nodes(j).Nodes.Add(readfile)
            Loop While Not sfile2.EndOfStream
            sfile2.Close()
        Next

        ' Runs after the tree is filled; it reads the same files again, one pair per ListView2
        ' row.
        Call read_list()
        '----------------------------вызываем программы оздоровления и профили в них
        Dim tfile As String


        ListView3.Items.Clear()
        ListView4.Items.Clear()
        Dim str As String()
        Dim r As String
        Dim lo As Integer

        str = System.IO.Directory.GetFiles(Application.StartupPath, "profile\", System.IO.SearchOption.AllDirectories)
        
        ' Each path found is cut to its bare file name and added, with image 0, to both ListView3
        ' and ListView4, so the two lists show the same entries.
        For Each tfile In str
            r = tfile
            r = FileIO.FileSystem.GetName(r)
            lo = InStrRev(r, ".", -1, CompareMethod.Text)
            ' The name is cut at the last dot, so "a.b.txt" is listed as "a.b". A name with no dot
            ' gives Mid a length of -1 and throws.
            r = Mid(r, 1, lo - 1)
            'надо убрать расширение и пихнуть
            ListView3.Items.Add(r, 0)
            ListView4.Items.Add(r, 0)

        Next

    End Sub

    Private Sub TabControl1_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControl1.Selecting

        ' Whichever tab index is read gets its selected image (0-3); every other tab gets its
        ' plain image at 4 plus its position. Case 1 with language 2 gives tab 2 image 17 and tabs
        ' 1, 3 and 4 images 20, 22 and 23.
        Select Case TabControl1.SelectedIndex
            Case 0
                TabPage1.ImageIndex = 0 + language * 8
                TabPage2.ImageIndex = 5 + language * 8
                TabPage3.ImageIndex = 6 + language * 8
                TabPage4.ImageIndex = 7 + language * 8
            Case 1
                TabPage1.ImageIndex = 4 + language * 8
                TabPage2.ImageIndex = 1 + language * 8
                    TabPage3.ImageIndex = 6 + language * 8
                TabPage4.ImageIndex = 7 + language * 8
            Case 2
                TabPage1.ImageIndex = 4 + language * 8
                    TabPage2.ImageIndex = 5 + language * 8
                    TabPage3.ImageIndex = 2 + language * 8
                TabPage4.ImageIndex = 7 + language * 8
            Case 3
                TabPage1.ImageIndex = 4 + language * 8
                    TabPage2.ImageIndex = 5 + language * 8
                    TabPage3.ImageIndex = 6 + language * 8
                TabPage4.ImageIndex = 3 + language * 8
        End Select
    End Sub

    ''' <summary>
    ''' Switches the category: it clears the detail lists, maps the index to its file prefix and
    ''' rebuilds the two-level tree from that prefix's files. Only category 4 (MP) shows
    ''' PictureBoxes 5, 6 and 16; every case hides 3 and 4 until a leaf is picked.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Dim readfile, fileString As String
        Dim i, j As Integer
        Dim sfile2 As IO.StreamReader
        Dim s1 As String
        Dim scom As Integer

        scom = ComboBox1.SelectedIndex
        TextBox2.Clear()
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        ListBox3.Items.Clear()
        Select Case scom
            Case 0
                fileString = "NI"
                PictureBox3.Visible = False
                PictureBox4.Visible = False
                PictureBox5.Visible = False
                PictureBox6.Visible = False
                PictureBox16.Visible = False
            Case 1
                fileString = "I"
                    PictureBox3.Visible = False : PictureBox4.Visible = False
                PictureBox5.Visible = False
                PictureBox6.Visible = False
                PictureBox16.Visible = False
            Case 2
                fileString = "GH"
                    PictureBox3.Visible = False : PictureBox4.Visible = False
                PictureBox5.Visible = False
                PictureBox6.Visible = False
                PictureBox16.Visible = False
            Case 3
                fileString = "EL"
                    PictureBox3.Visible = False : PictureBox4.Visible = False
                PictureBox5.Visible = False
                PictureBox6.Visible = False
                PictureBox16.Visible = False
            Case 4
                fileString = "MP"
                PictureBox3.Visible = False
                PictureBox4.Visible = False
                PictureBox5.Visible = True
                PictureBox6.Visible = True
                PictureBox16.Visible = True
        End Select

        TreeView1.Nodes.Clear()

        ' With no selection (index -1) fileString stays Nothing and the path becomes baza +
        ' ".txt".
        Dim sfile As New System.IO.StreamReader(baza + fileString + ".txt")
        i = 0
        Do
            TreeView1.Nodes.Add(sfile.ReadLine)
            i = i + 1
        Loop While Not sfile.EndOfStream
        sfile.Close()

        ' Top-level node j gets its children from prefix(j+1).txt; a three-line "GH.txt" leads to
        ' GH1.txt, GH2.txt and GH3.txt.
        For j = 0 To i - 1

            s1 = fileString & (j + 1) & ".txt"
            sfile2 = New System.IO.StreamReader(baza + s1)

            Do
                readfile = sfile2.ReadLine
                TreeView1.Nodes(j).Nodes.Add(readfile)
            Loop While Not sfile2.EndOfStream
            sfile2.Close()
        Next

    End Sub

    ''' <summary>
    ''' Shows the name, frequency count and raw frequency line of the picked entry. Here ListBox1
    ''' gets the frequency file and ListBox3 the names file, the reverse of read_list. Picking a
    ''' top-level node has no Parent, so the first Parent access throws and the outer Catch hides
    ''' PictureBoxes 3 and 4.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Dim a As Integer
        Dim freq, freqFile As String
        Dim fileString As String

        Try

            ListView1.SelectedItems.Clear()

            a = ComboBox1.SelectedIndex

            ListBox2.Items.Clear()
            Select Case a
                Case 0
                    fileString = "NI"
                Case 1
                    fileString = "I"
                Case 2
                    fileString = "GH"
                Case 3
                    fileString = "EL"
                Case 4
                    fileString = "MP"
            End Select
            freqFile = "F" + fileString & (TreeView1.SelectedNode.Parent.Index + 1) & ".txt"


            Dim dfile As New System.IO.StreamReader(baza + freqFile)
            ListBox1.Items.Clear()
            Try
                Do
                    ListBox1.Items.Add(dfile.ReadLine)
                Loop While Not dfile.EndOfStream
            Catch ex As Exception
                dfile.Close()
            End Try
            dfile.Close()

            ListBox3.Items.Clear()
            Dim tfile As New System.IO.StreamReader(baza + fileString & (TreeView1.SelectedNode.Parent.Index + 1) & ".txt")
            Try
                Do
                    ListBox3.Items.Add(tfile.ReadLine)
                Loop While Not tfile.EndOfStream
            Catch ex As Exception
                dfile.Close()
            End Try
            tfile.Close()

            ListBox2.Items.Add(TreeView1.SelectedNode.Text)
            ' The child's index selects its line in the frequency file, since the names and
            ' frequency files share line order.
            freq = ListBox1.Items.Item(TreeView1.SelectedNode.Index).ToString


            Select Case language
                Case 0
                    ListBox2.Items.Add("Количество частот: ")
                Case 1
                    ListBox2.Items.Add("Number of frequencies:")
                Case 2
                    ListBox2.Items.Add("Αριθμός συχνοτήτων:")
            End Select
            ' The count is the number of ";" fields, as in read_list.
            ListBox2.Items.Add(UBound(Split(freq, ";")) + 1)
            Select Case language
                Case 0
                    ListBox2.Items.Add("Частоты:")
                Case 1
                    ListBox2.Items.Add("Frequencies:")
                Case 2
                    ListBox2.Items.Add("Συχνότητες:")
            End Select


            ListBox2.Items.Add(ListBox1.Items.Item(TreeView1.SelectedNode.Index))

            ' The two extra PictureBoxes are shown only for category 4 and only when every step
            ' above succeeded.
            If ComboBox1.SelectedIndex = 4 Then
                PictureBox4.Visible = True
                PictureBox3.Visible = True
            End If
        Catch exp As Exception
            PictureBox4.Visible = False
            PictureBox3.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' Swaps PictureBox1's image for a resource image when a mouse button is pressed on it; nothing
    ''' here restores the earlier image.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown

        PictureBox1.Image = My.Resources.new_complex_n
    End Sub


End Class
