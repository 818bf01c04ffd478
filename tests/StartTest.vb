''' <summary>
''' Checks that the form opens on a copy of the shipped data plus two saved complexes, showing the
''' English start texts, the expected first two tree levels and both complexes in two list views.
''' </summary>
Public Class StartTest
    Inherits FormTest

    ''' <summary>The shipped data, with two saved complexes of the test's own in profile/.</summary>
    Protected Overrides Sub Prepare()
        ' Passing True overwrites any same-named files already in Dir.
        My.Computer.FileSystem.CopyDirectory("shipped", Dir, True)
        Unicode("profile/Morning.pbt", "0,0,1", "3")
        Unicode("profile/Evening.pbt", "1,0,0", "5")
    End Sub

    <Test>
    Public Sub OpensOnTheShippedDataInEnglish()
        Assert.That(Form.Visible)
        Assert.That(Ctl("Label9").Text, [Is].EqualTo("Creation of a complex"))
        Assert.That(Ctl("ComboBox1").Text, [Is].EqualTo("Non-infectious"))
        Assert.That(Texts(Tree.Nodes), [Is].EqualTo({"Cardiovascular system", "Digestive system"}))
        Assert.That(Texts(Tree.Nodes(0).Nodes), [Is].EqualTo({"Hypertension", "Arrhythmia"}))
        For Each list As String In {"ListView3", "ListView4"}
            ' EquivalentTo ignores order here, while the tree checks above use EqualTo, so node
            ' order matters there.
            Assert.That(Texts(Ctl(list).Items), [Is].EquivalentTo({"Morning", "Evening"}))
        Next
    End Sub

End Class
