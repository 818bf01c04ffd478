''' <summary>The jobs of the main window: the program base, the complex editor, saved complexes,
''' the clipboard, the language and the tabs.</summary>
Public Class EditorTest
    Inherits FormTest

    ''' <summary>
    ''' NUnit runs FormTest's SetUp first, so this opens the editor tab on a fresh form; DoEvents
    ''' lets the tab change finish before the test acts.
    ''' </summary>
    <SetUp>
    Public Sub ShowTheEditor()
        Ctl("TabControl1").SelectedIndex = 1
        Application.DoEvents()
    End Sub

    Private ReadOnly Property Rows As ListView
        Get
            Return Ctl("ListView1")
        End Get
    End Property

    ''' <summary>Double-clicks program p of group g in the tree, as a user adds it to the complex.</summary>
    Private Sub Add(ByVal g As Integer, ByVal p As Integer)
        ' The program adds the tree's selected node, so the node is selected before the
        ' double-click.
        Tree.SelectedNode = Tree.Nodes(g).Nodes(p)
        Raise(Tree, "MouseDoubleClick")
    End Sub

    Private Sub Minutes(ByVal n As Integer)
        ' Item n-1 holds n minutes; setting SelectedIndex from code does not raise
        ' SelectionChangeCommitted, so it is raised by hand as a user's pick would.
        Ctl("ComboBox2").SelectedIndex = n - 1
        Raise(Ctl("ComboBox2"), "SelectionChangeCommitted", EventArgs.Empty)
    End Sub

    Private Sub Save(ByVal name As String)
        Ctl("TextBox1").Text = name
        Press("PictureBox2")
    End Sub

    <Test>
    Public Sub ACategoryShowsItsProgramsAndAProgramItsDetails()
        ' Category 4 is My programs: the tree shows the MP group, and only then do the create,
        ' export and import buttons show.
        Ctl("ComboBox1").SelectedIndex = 4
        Assert.That(Texts(Tree.Nodes), [Is].EqualTo({"en mine"}))
        Assert.That(Texts(Tree.Nodes(0).Nodes), [Is].EqualTo({"mp one", "mp two"}))
        Assert.That(Ctl("PictureBox5").Visible AndAlso Ctl("PictureBox6").Visible AndAlso Ctl("PictureBox16").Visible)
        Tree.SelectedNode = Tree.Nodes(0).Nodes(1)
        ' The details are the name, the frequency count and the program's line from FMP1.txt, here
        ' the second line, 9.
        Assert.That(Texts(Ctl("ListBox2").Items), [Is].EqualTo({"mp two", "Number of frequencies:", "1", "Frequencies:", "9"}))
        Ctl("ComboBox1").SelectedIndex = 0
        Assert.That(Texts(Tree.Nodes(1).Nodes), [Is].EqualTo({"en gamma"}))
        Assert.That(Ctl("PictureBox5").Visible, [Is].False)
    End Sub

    <Test>
    Public Sub FindMarksTheProgramsThatHoldTheTextAndClearingClosesTheTree()
        ' The search ignores case: ALPHA marks en alpha yellow, leaves en beta unmarked and
        ' expands the groups.
        Ctl("TextBox2").Text = "ALPHA"
        Assert.That(Tree.Nodes(0).IsExpanded AndAlso Tree.Nodes(1).IsExpanded)
        Assert.That(Tree.Nodes(0).Nodes(0).BackColor, [Is].EqualTo(Color.Yellow))
        Assert.That(Tree.Nodes(0).Nodes(1).BackColor, [Is].Not.EqualTo(Color.Yellow))
        ' An empty search collapses the groups and repaints the nodes white.
        Ctl("TextBox2").Text = ""
        Assert.That(Tree.Nodes(0).IsExpanded, [Is].False)
        Assert.That(Tree.Nodes(0).Nodes(0).BackColor, [Is].EqualTo(Color.White))
    End Sub

    <Test>
    Public Sub AComplexIsBuiltTimedMovedAndCut()
        Add(0, 0)
        Add(1, 0)
        ' Each row is number, name, frequency count and time; rows start at 3 minutes here.
        Assert.That(Texts(Rows.Items), [Is].EqualTo({"1|en alpha|3|00:03:00", "2|en gamma|2|00:03:00"}))
        Minutes(10)
        ' Committing 10 minutes retimes every row: 10 + 3 + 10 = 23 minutes.
        Assert.That(Ctl("Label17").Text, [Is].EqualTo("00:23:00"))
        Rows.Items(0).Selected = True
        Assert.That(Ctl("ListBox2").Items(0), [Is].EqualTo("en alpha"))
        ' PictureBox8 moves the selected row down and renumbers; the row stays selected, so
        ' PictureBox7 then moves it back up.
        Press("PictureBox8")
        Assert.That(Texts(Rows.Items), [Is].EqualTo({"1|en gamma|2|00:10:00", "2|en alpha|3|00:10:00"}))
        Press("PictureBox7")
        Assert.That(Rows.Items(0).SubItems(1).Text, [Is].EqualTo("en alpha"))
        ' PictureBox9 removes the selected row; one program leaves no gap, so the total is 10
        ' minutes.
        Press("PictureBox9")
        Assert.That(Texts(Rows.Items), [Is].EqualTo({"1|en gamma|2|00:10:00"}))
        Assert.That(Ctl("Label17").Text, [Is].EqualTo("00:10:00"))
    End Sub

    <Test>
    Public Sub TheTotalAddsThreeMinutesBetweenProgramsAndTurnsIntoHours()
        ' Index 29 gives 30 minutes even without a commit; rows added after take it, and 5 × 30 +
        ' 4 × 3 = 162 minutes shows as 02:42:00.
        Ctl("ComboBox2").SelectedIndex = 29
        For i As Integer = 1 To 5
            Add(0, 0)
        Next
        Assert.That(Rows.Items(4).SubItems(3).Text, [Is].EqualTo("00:30:00"))
        Assert.That(Ctl("Label17").Text, [Is].EqualTo("02:42:00"))
    End Sub

    <Test>
    Public Sub TheFirstRowDoesNotMoveUpNorTheLastDown()
        ' The first row cannot move up nor the last down, so both presses leave the order as it
        ' was.
        Add(0, 0)
        Add(0, 1)
        Rows.Items(0).Selected = True
        Press("PictureBox7")
        Rows.Items(1).Selected = True
        Press("PictureBox8")
        Assert.That(Texts(Rows.Items), [Is].EqualTo({"1|en alpha|3|00:03:00", "2|en beta|1|00:03:00"}))
    End Sub

    <Test>
    Public Sub AComplexIsSavedOpenedStartedAfreshAndDeleted()
        Add(0, 1)
        Add(1, 0)
        Minutes(5)
        Save("Day.1")
        ' A saved complex is one line per program in order, then the minutes; both complex lists
        ' pick it up.
        Assert.That(File.ReadAllLines("profile/Day.1.pbt"), [Is].EqualTo({"0,0,1", "0,1,0", "5"}))
        Assert.That(Texts(Ctl("ListView3").Items), [Is].EqualTo({"Day.1"}))
        Assert.That(Texts(Ctl("ListView4").Items), [Is].EqualTo({"Day.1"}))
        Press("PictureBox1")
        Assert.That(Rows.Items, [Is].Empty)
        Assert.That(Ctl("TextBox1").Text, [Is].Empty)
        ' Minutes are set to 3 first, to show that opening the saved complex brings back its own
        ' 5.
        Ctl("ComboBox2").SelectedIndex = 2
        Ctl("ListView3").Items(0).Selected = True
        Assert.That(Texts(Rows.Items), [Is].EqualTo({"1|en beta|1|00:05:00", "2|en gamma|2|00:05:00"}))
        Assert.That(Ctl("ComboBox2").Text, [Is].EqualTo("5"))
        Assert.That(Ctl("TextBox1").Text, [Is].EqualTo("Day.1"))
        ' PictureBox14 deletes the opened complex's file, its list entry and its rows.
        Press("PictureBox14")
        Assert.That(File.Exists("profile/Day.1.pbt"), [Is].False)
        Assert.That(Ctl("ListView3").Items, [Is].Empty)
        Assert.That(Rows.Items, [Is].Empty)
    End Sub

    <Test>
    Public Sub SavingWantsANameAndAProgram()
        ' The name is checked before the programs, and neither refusal writes a file.
        Assert.That(MessageOf(Sub() Press("PictureBox2")), [Is].EqualTo("Enter the name of the complex"))
        Ctl("TextBox1").Text = "Nothing yet"
        Assert.That(MessageOf(Sub() Press("PictureBox2")), [Is].EqualTo("Add at least one program"))
        Assert.That(Directory.GetFiles("profile"), [Is].Empty)
    End Sub

    <Test>
    Public Sub AComplexIsImportedAndExported()
        Unicode("outside/Night.pbt", "0,1,0", "7")
        ' Import copies the picked file into profile under the same name; export then writes the
        ' selected complex where the second dialog points.
        PickFile("OpenFileDialog1", Path.Combine(Dir, "outside", "Night.pbt"), Sub() Press("PictureBox12"))
        Assert.That(File.ReadAllLines("profile/Night.pbt"), [Is].EqualTo({"0,1,0", "7"}))
        Assert.That(Texts(Ctl("ListView4").Items), [Is].EqualTo({"Night"}))
        Ctl("ListView3").Items(0).Selected = True
        PickFile("SaveFileDialog1", Path.Combine(Dir, "outside", "Copy.pbt"), Sub() Press("PictureBox13"))
        Assert.That(File.ReadAllLines("outside/Copy.pbt"), [Is].EqualTo({"0,1,0", "7"}))
    End Sub

    <Test>
    Public Sub AComplexHoldingMyProgramsIsNotExported()
        Ctl("ComboBox1").SelectedIndex = 4
        Add(0, 1)
        Save("Mine")
        Ctl("ListView3").Items(0).Selected = True
        Assert.That(MessageOf(Sub() Press("PictureBox13")), [Is].EqualTo("You can not export complex because it contains a program section of the -My programs-"))
    End Sub

    <Test>
    Public Sub TheMenusCopyTheProgramAndTheComplex()
        Add(0, 0)
        ' The first menu copies the selected program's details, one per line, joined by CRLF.
        Raise(Ctl("ContextMenuStrip1"), "MouseClick")
        Assert.That(Clipboard.GetText(), [Is].EqualTo(String.Join(vbCrLf, "en alpha", "Number of frequencies:", "3", "Frequencies:", "1;2;3")))
        Ctl("TextBox1").Text = "Day"
        ' The second copies the name, each row as number, name and time, and the whole duration,
        ' with blank lines between.
        Raise(Ctl("ContextMenuStrip2"), "MouseClick")
        Assert.That(Clipboard.GetText(), [Is].EqualTo(String.Join(vbCrLf, "Day", "", "1 en alpha = 00:03:00", "", "Whole complex duration: 00:03:00")))
    End Sub

    <Test>
    Public Sub TheLanguageChangesCaptionsBaseAndHelpAndStaysForTheNextStart()
        ' Language index 0 switches captions, categories, tooltips, Form2's caption and the tree,
        ' which now reads from rubase; the choice is kept, so the reopened form starts in it.
        Ctl("ComboBox3").SelectedIndex = 0
        Assert.That(Ctl("Label9").Text, [Is].EqualTo("Создание комплекса"))
        Assert.That(Ctl("ComboBox1").Items(4), [Is].EqualTo("Мои программы"))
        Assert.That(CType(Ctl("ToolTip1"), ToolTip).GetToolTip(Ctl("PictureBox1")), [Is].EqualTo("Создать новый комплекс"))
        Assert.That(DefaultInstance("Form2").Text, [Is].EqualTo("Создание программы"))
        Assert.That(Texts(Tree.Nodes), [Is].EqualTo({"ru heart", "ru stomach"}))
        Reopen()
        Assert.That(Ctl("Label9").Text, [Is].EqualTo("Создание комплекса"))
        Assert.That(Ctl("ComboBox3").SelectedIndex, [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub ChangingTabMovesTheSelectedImageAndClearsTheDeviceView()
        Dim pages As TabPage() = {Ctl("TabPage1"), Ctl("TabPage2"), Ctl("TabPage3"), Ctl("TabPage4")}
        ' Each tab shows one image when selected and another when not: moving from the second tab
        ' to the first swaps 12 for 8 and 9 for 13.
        Assert.That(pages.Select(Function(p) p.ImageIndex), [Is].EqualTo({12, 9, 14, 15}))
        Ctl("Label19").Text = "Shown"
        Ctl("TheComplex").Items.Add("1")
        Ctl("TabControl1").SelectedIndex = 0
        Assert.That(pages.Select(Function(p) p.ImageIndex), [Is].EqualTo({8, 13, 14, 15}))
        Assert.That(Ctl("TheComplex").Items, [Is].Empty)
        Assert.That(Ctl("Label19").Text, [Is].Empty)
        Assert.That(Ctl("TimeComplex").Text, [Is].EqualTo("00:00:00"))
    End Sub

End Class
