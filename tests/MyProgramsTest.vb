''' <summary>My programs: the editor (Form2 and Form3), the removal (Form4), export and import.</summary>
Public Class MyProgramsTest
    Inherits FormTest

    <SetUp>
    Public Sub ShowMyPrograms()
        ' Opens the editor on My programs, so Tree.Nodes(0) is the MP group and its buttons show.
        Ctl("TabControl1").SelectedIndex = 1
        Ctl("ComboBox1").SelectedIndex = 4
    End Sub

    Private Sub AssertMyPrograms(ByVal names As String(), ByVal freqs As String())
        For Each b As String In {"rubase/", "enbase/", "grbase/"}
            ' Every language base gets the same lists, and MP1.txt must keep its FF FE UTF-16 byte
            ' order mark after being rewritten.
            Assert.That(File.ReadAllBytes(b & "MP1.txt").Take(2), [Is].EqualTo({&HFF, &HFE}))
            ' One name per line, with that program's frequencies on the same line of FMP1.txt.
            Assert.That(File.ReadAllLines(b & "MP1.txt"), [Is].EqualTo(names))
            Assert.That(File.ReadAllLines(b & "FMP1.txt"), [Is].EqualTo(freqs))
        Next
        Assert.That(Texts(Tree.Nodes(0).Nodes), [Is].EqualTo(names))
    End Sub

    ''' <summary>Double-clicks Form2's list at y (a row, or below the rows) and types value into Form3.</summary>
    Private Function Frequency(ByVal y As Integer, ByVal value As String) As String
        Dim shown As String = Nothing
        ' Form3 opens modally from the double-click and blocks, so the timer that answers it is
        ' started first; it returns the text Form3 opened with.
        Dim t As Timer = OnDialog(Sub(f)
                                      shown = Ctl(f, "TextBox1").Text
                                      Ctl(f, "TextBox1").Text = value
                                      Ctl(f, "Button1").PerformClick()
                                  End Sub, "Form3")
        ' The double-click arrives as a MouseUp with two clicks: at y 250, below the rows, it adds
        ' a frequency; on a row it edits that one.
        Raise(Ctl(DefaultInstance("Form2"), "ListView1"), "MouseUp", New MouseEventArgs(MouseButtons.Left, 2, 5, y, 0))
        t.Dispose()
        Return shown
    End Function

    Private Function RowY(ByVal row As Integer) As Integer
        ' Three pixels below a row's top lands inside that row.
        Return CType(Ctl(DefaultInstance("Form2"), "ListView1"), ListView).Items(row).Bounds.Top + 3
    End Function

    ''' <summary>Presses a picture button whose dialog act answers.</summary>
    Private Sub PressWith(ByVal button As String, ByVal act As Action(Of Form))
        ' The dialog is modal, so the answering timer must be running before Press, which returns
        ' only once the dialog closes.
        Dim t As Timer = OnDialog(act)
        Press(button)
        t.Dispose()
    End Sub

    <Test>
    Public Sub AProgramIsCreatedWithItsFrequencies()
        PressWith("PictureBox5", Sub(f)
                                     Ctl(f, "TextBox1").Text = "Calm"
                                     For Each v As String In {"7.83", "33", "120"}
                                         ' A new frequency opens Form3 empty; Label4 then counts
                                         ' the three added.
                                         Assert.That(Frequency(250, v), [Is].Empty)
                                     Next
                                     Assert.That(Ctl(f, "Label4").Text, [Is].EqualTo("3"))
                                     Ctl(f, "Button1").PerformClick()
                                 End Sub)
        ' The new program is appended after the existing ones, its frequencies joined by
        ' semicolons.
        AssertMyPrograms({"mp one", "mp two", "Calm"}, {"7;8", "9", "7.83;33;120"})
    End Sub

    <Test>
    Public Sub AProgramIsEditedInItsOwnLine()
        Tree.SelectedNode = Tree.Nodes(0).Nodes(1)
        PressWith("PictureBox4", Sub(f)
                                     Ctl(f, "TextBox1").Text = "mp 2"
                                     ' Editing row 0 shows its old value 9 and replaces it by 10;
                                     ' 12 and 14 are added, and focus returns to the list.
                                     Assert.That(Frequency(RowY(0), "10"), [Is].EqualTo("9"))
                                     Frequency(250, "12")
                                     Frequency(250, "14")
                                     Assert.That(Ctl(f, "ListView1").Focused, [Is].True)
                                     CType(Ctl(f, "ListView1"), ListView).Items(1).Selected = True
                                     ' Delete removes the selected row, 12, leaving 10;14, and the
                                     ' program is renamed in its own line.
                                     Raise(Ctl(f, "ListView1"), "KeyDown", New KeyEventArgs(Keys.Delete))
                                     Ctl(f, "Button1").PerformClick()
                                 End Sub)
        AssertMyPrograms({"mp one", "mp 2"}, {"7;8", "10;14"})
    End Sub

    <Test>
    Public Sub AProgramCreatedAfterAnEditIsAddedAndCancelChangesNothing()
        Tree.SelectedNode = Tree.Nodes(0).Nodes(0)
        ' Cancel leaves mp one unchanged, and the create after it appends a program instead of
        ' overwriting the one last edited.
        PressWith("PictureBox4", Sub(f) Ctl(f, "Button2").PerformClick())
        PressWith("PictureBox5", Sub(f)
                                     Ctl(f, "TextBox1").Text = "New"
                                     Frequency(250, "5")
                                     Ctl(f, "Button1").PerformClick()
                                 End Sub)
        AssertMyPrograms({"mp one", "mp two", "New"}, {"7;8", "9", "5"})
    End Sub

    <Test>
    Public Sub AProgramThatNoComplexHoldsIsRemoved()
        ' Other.pbt holds only the line that the next test shows belongs to mp two, so no complex
        ' holds mp one and Form4 lists none.
        Unicode("profile/Other.pbt", "4,0,1", "3")
        Tree.SelectedNode = Tree.Nodes(0).Nodes(0)
        PressWith("PictureBox3", Sub(f)
                                     Assert.That(Ctl(f, "Label1").Text, [Is].EqualTo("mp one"))
                                     Assert.That(Ctl(f, "ListBox1").Items, [Is].Empty)
                                     Ctl(f, "Button1").PerformClick()
                                 End Sub)
        ' Removal drops the name and its frequency line from every base.
        AssertMyPrograms({"mp two"}, {"9"})
    End Sub

    <Test>
    Public Sub AProgramThatAComplexHoldsIsNotRemoved()
        Unicode("profile/Evening.pbt", "0,0,1", "4,0,1", "3")
        Tree.SelectedNode = Tree.Nodes(0).Nodes(1)
        PressWith("PictureBox3", Sub(f)
                                     ' Form4 names the complexes that hold the program, disables
                                     ' removal and shows TextBox1; Button2 closes it.
                                     Assert.That(Texts(Ctl(f, "ListBox1").Items), [Is].EqualTo({"Evening"}))
                                     Assert.That(Ctl(f, "Button1").Enabled, [Is].False)
                                     Assert.That(Ctl(f, "TextBox1").Visible)
                                     Ctl(f, "Button2").PerformClick()
                                 End Sub)
        AssertMyPrograms({"mp one", "mp two"}, {"7;8", "9"})
    End Sub

    <Test>
    Public Sub MyProgramsAreExported()
        PickFile("SaveFileDialog1", Path.Combine(Dir, "outside", "mine.baze"), Sub() Press("PictureBox6"))
        ' A .baze holds the names, the line -0-0-0-0-, then one frequency line per name.
        Assert.That(File.ReadAllLines("outside/mine.baze"), [Is].EqualTo({"mp one", "mp two", "-0-0-0-0-", "7;8", "9"}))
    End Sub

    <Test>
    Public Sub MyProgramsAreImported()
        Unicode("outside/more.baze", "x1", "x2", "-0-0-0-0-", "1;2", "3")
        PickFile("OpenFileDialog1", Path.Combine(Dir, "outside", "more.baze"), Sub() Press("PictureBox16"))
        ' Imported programs are appended after the existing ones.
        AssertMyPrograms({"mp one", "mp two", "x1", "x2"}, {"7;8", "9", "1;2", "3"})
    End Sub

    <Test>
    Public Sub ABazeWhosePartsDifferInLengthIsRefused()
        ' Two names but one frequency line: the import is refused with a message, and every base
        ' stays as it was.
        Unicode("outside/bad.baze", "x1", "x2", "-0-0-0-0-", "1;2")
        ' MessageOf's timer waits for a MessageBoxForm, so it leaves the file dialog to PickFile's
        ' own timer.
        Dim message As String = MessageOf(Sub() PickFile("OpenFileDialog1", Path.Combine(Dir, "outside", "bad.baze"), Sub() Press("PictureBox16")))
        Assert.That(message, [Is].EqualTo("The imported file is corrupted"))
        AssertMyPrograms({"mp one", "mp two"}, {"7;8", "9"})
    End Sub

End Class
