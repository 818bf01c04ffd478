''' <summary>
''' What every test of the program starts from: this program's folder, which the program reads
''' as Application.StartupPath and as its working folder, holding only the data the test makes,
''' and Form1 opened as the program opens it, through its default instance.
''' </summary>
Public MustInherit Class FormTest

    Protected ReadOnly Dir As String = Application.StartupPath
    Protected Form As Form1
    ' What the program's handlers let escape; a test fails on any of them.
    Private Shared ReadOnly Escaped As New List(Of Exception)

    Shared Sub New()
        AddHandler Application.ThreadException, Sub(s, e) Escaped.Add(e.Exception)
    End Sub

    <SetUp>
    Public Sub OpenForm1()
        Environment.CurrentDirectory = Dir
        For Each d As String In {"rubase", "enbase", "grbase", "profile", "data", "help", "outside"}
            If Directory.Exists(d) Then Directory.Delete(d, True)
            Directory.CreateDirectory(d)
        Next
        File.Delete("device.bin")
        Prepare()
        Reopen()
    End Sub

    ''' <summary>Opens Form1 anew on the data as it stands, as a new start of the program does.</summary>
    Protected Sub Reopen()
        If Form IsNot Nothing Then MyForms().GetType().GetProperty("Form1").SetValue(MyForms(), Nothing)
        Form = DefaultInstance("Form1")
        Form.Show()
        Application.DoEvents()
    End Sub

    <TearDown>
    Public Sub CloseForms()
        Dim forms As Object = MyForms()
        For Each name As String In {"Form1", "Form2", "Form3", "Form4"}
            forms.GetType().GetProperty(name).SetValue(forms, Nothing)
        Next
        Form = Nothing
        Dim found As Exception() = Escaped.ToArray()
        Escaped.Clear()
        Assert.That(found, [Is].Empty)
    End Sub

    ''' <summary>The data the form opens on: by default a small base of the test's own.</summary>
    Protected Overridable Sub Prepare()
        File.WriteAllBytes("language.ini", {1})
        For Each b As String In {"ru", "en", "gr"}
            Dim d As String = b & "base/"
            Lines(d & "NI.txt", b & " heart", b & " stomach")
            Lines(d & "NI1.txt", b & " alpha", b & " beta")
            Lines(d & "FNI1.txt", "1;2;3", "10.5")
            Lines(d & "NI2.txt", b & " gamma")
            Lines(d & "FNI2.txt", "100;200")
            For Each p As String In {"I", "GH", "EL"}
                Lines(d & p & ".txt", b & " group " & p)
                Lines(d & p & "1.txt", b & " program " & p)
                Lines(d & "F" & p & "1.txt", "5")
            Next
            Lines(d & "MP.txt", b & " mine")
            Unicode(d & "MP1.txt", "mp one", "mp two")
            Unicode(d & "FMP1.txt", "7;8", "9")
        Next
    End Sub

    Protected Shared Sub Lines(ByVal path As String, ByVal ParamArray text As String())
        File.WriteAllLines(path, text)
    End Sub

    Protected Shared Sub Unicode(ByVal path As String, ByVal ParamArray text As String())
        File.WriteAllLines(path, text, System.Text.Encoding.Unicode)
    End Sub

    Private Shared Function MyForms() As Object
        Return GetType(Form1).Assembly.GetType("Norvatro.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
    End Function

    ''' <summary>The default instance (My.Forms) that the program's own code reaches by the form's name.</summary>
    Protected Shared Function DefaultInstance(ByVal name As String) As Form
        Dim forms As Object = MyForms()
        Return forms.GetType().GetProperty(name).GetValue(forms)
    End Function

    ''' <summary>A control of a form, by the name of its field.</summary>
    Protected Shared Function Ctl(ByVal owner As Form, ByVal name As String) As Object
        Return owner.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(owner)
    End Function

    Protected Function Ctl(ByVal name As String) As Object
        Return Ctl(Form, name)
    End Function

    Protected ReadOnly Property Tree As TreeView
        Get
            Return Ctl("TreeView1")
        End Get
    End Property

    ''' <summary>Raises a control's event as a user's action does, through its On... method.</summary>
    Protected Shared Sub Raise(ByVal target As Object, ByVal eventName As String, Optional ByVal e As EventArgs = Nothing)
        If e Is Nothing Then e = New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)
        target.GetType().GetMethod("On" & eventName, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {e})
    End Sub

    ''' <summary>A press of a picture button: the code acts on MouseDown and MouseUp.</summary>
    Protected Sub Press(ByVal name As String)
        Raise(Ctl(name), "MouseDown")
        Raise(Ctl(name), "MouseUp")
    End Sub

    ''' <summary>Runs act on the next modal window that opens, of the kind named, or any.</summary>
    Protected Shared Function OnDialog(ByVal act As Action(Of Form), Optional ByVal kind As String = Nothing) As Timer
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim f As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal AndAlso (kind Is Nothing OrElse x.GetType().Name = kind))
                               If f Is Nothing Then Exit Sub
                               t.Dispose()
                               act(f)
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>Runs act and gives the text of the message box it shows (closing it), or Nothing.</summary>
    Protected Shared Function MessageOf(ByVal act As Action) As String
        Dim text As String = Nothing
        Dim t As Timer = OnDialog(Sub(f)
                                      text = Hidden(f, "msgbox_text")
                                      f.Close()
                                  End Sub, "MessageBoxForm")
        act()
        t.Dispose()
        Return text
    End Function

    ''' <summary>Answers the file dialog that act opens with path, as a user types it and confirms.</summary>
    Protected Sub PickFile(ByVal dialog As String, ByVal path As String, ByVal act As Action)
        Dim d As FileDialog = Ctl(dialog)
        ' Mono's dialog opens in the folder that its own settings (~/.mono) remember, and where that
        ' folder is gone it stops on a message box of its own: it remembers this folder instead.
        GetType(Form).Assembly.GetType("System.Windows.Forms.MWFConfig").GetMethod("SetValue").Invoke(Nothing, {"FileDialog", "LastFolder", Dir})
        Dim t As Timer = OnDialog(Sub(f)
                                      Hidden(d, "fileNameComboBox", GetType(FileDialog)).Text = path
                                      Hidden(d, "openSaveButton", GetType(FileDialog)).PerformClick()
                                  End Sub, "DialogForm")
        act()
        t.Dispose()
    End Sub

    ''' <summary>A private field of Mono's own Windows Forms classes.</summary>
    Private Shared Function Hidden(ByVal owner As Object, ByVal name As String, Optional ByVal type As Type = Nothing) As Object
        Return If(type, owner.GetType()).GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(owner)
    End Function

    ''' <summary>The texts of list items, tree nodes or rows (a row's cells joined by "|").</summary>
    Protected Shared Function Texts(ByVal items As IEnumerable) As String()
        Return items.Cast(Of Object).Select(Function(i) If(TypeOf i Is ListViewItem, String.Join("|", CType(i, ListViewItem).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(c) c.Text)), If(TypeOf i Is TreeNode, CType(i, TreeNode).Text, i.ToString()))).ToArray()
    End Function

End Class
