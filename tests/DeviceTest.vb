''' <summary>The device tab: connecting, reading, showing, filling the slots and recording, with the
''' stand-in device on a memory file (device.bin) that each test makes.</summary>
Public Class DeviceTest
    Inherits FormTest

    ' A memory whose set 1 holds "en beta" (one frequency) for 7 minutes; sets 2 and 3 are empty.
    Private Shared ReadOnly OneProgram As Byte() = {1, 3, 7, 1, 0, 0, 0, 0, 0, 3, 3, 0, 3, 3, 0, 0, 1}
    ' The memory of a fresh device: three empty complexes.
    Private Shared ReadOnly Fresh As Byte() = {0, 3, 3, 0, 3, 3, 0, 3, 3}

    ''' <summary>
    ''' Adds three saved complexes to the default base, so ListView4 offers One, Two and Three; each
    ''' file has one line per program and ends with the minutes each program runs.
    ''' </summary>
    Protected Overrides Sub Prepare()
        MyBase.Prepare()
        Unicode("profile/One.pbt", "0,0,1", "7")
        Unicode("profile/Two.pbt", "0,1,0", "4,0,0", "30")
        Unicode("profile/Three.pbt", "0,0,0", "1,0,0", "0,0,1", "12")
    End Sub

    ''' <summary>
    ''' The form notices a device coming or going only on a Timer1 tick, so tests raise Tick
    ''' themselves instead of waiting for the timer.
    ''' </summary>
    Private Sub Tick()
        Raise(Ctl("Timer1"), "Tick", EventArgs.Empty)
    End Sub

    Private Sub Plug(ByVal memory As Byte())
        ' While device.bin exists, HidDevices.Enumerate returns a device, so the following tick
        ' connects and reads this memory.
        File.WriteAllBytes("device.bin", memory)
        Tick()
    End Sub

    ''' <summary>Drops the saved complex of that name from ListView4 onto a slot button.</summary>
    Private Sub Drop(ByVal slot As String, ByVal name As String)
        ' The drag data is the item's index in ListView4 as text; First throws for a name no saved
        ' complex has.
        Dim index As Integer = CType(Ctl("ListView4"), ListView).Items.Cast(Of ListViewItem).First(Function(i) i.Text = name).Index
        Raise(Ctl(slot), "DragDrop", New DragEventArgs(New DataObject(DataFormats.Text, index.ToString()), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
    End Sub

    Private Sub FillSlots()
        Plug(Fresh)
        Drop("Button1", "Three")
        Drop("Button3", "One")
        Drop("Button4", "Two")
    End Sub

    Private Sub AssertShown(ByVal name As String, ByVal count As String, ByVal time As String, ByVal programs As String())
        Assert.That(Ctl("Label19").Text, [Is].EqualTo(name))
        Assert.That(Ctl("CountPrograms").Text, [Is].EqualTo(count))
        Assert.That(Ctl("TimeComplex").Text, [Is].EqualTo(time))
        Assert.That(Texts(Ctl("TheComplex").Items), [Is].EqualTo(programs))
    End Sub

    <Test>
    Public Sub APluggedDeviceIsReadIntoTheSlotsAndAnUnpluggedOneEmptiesThem()
        Plug(OneProgram)
        Assert.That(Ctl("Label18").Text, [Is].EqualTo("The device is connected"))
        Assert.That(File.ReadAllLines("data/k1"), [Is].EqualTo({"0,0,1", "7"}))
        Assert.That(File.ReadAllLines("data/k2"), [Is].EqualTo({"3"}))
        Assert.That(File.ReadAllLines("data/k3"), [Is].EqualTo({"3"}))
        Assert.That({Ctl("Button1").BackColor, Ctl("Button3").BackColor, Ctl("Button4").BackColor}, [Is].EqualTo({Color.Red, Color.LimeGreen, Color.Blue}))
        Assert.That(Ctl("Button1").Enabled)
        ' Deleting the file unplugs the device; the next tick empties and disables every slot.
        File.Delete("device.bin")
        Tick()
        Assert.That(Ctl("Label18").Text, [Is].EqualTo("No connection"))
        For Each slot As String In {"Button1", "Button3", "Button4"}
            Assert.That(Ctl(slot).Text, [Is].EqualTo("Empty"))
            Assert.That(Ctl(slot).Enabled, [Is].False)
        Next
        Assert.That(Ctl("Button2").Enabled, [Is].False)
        ' An empty memory still counts as a connected device: slot 1 is named Complex-1 again and
        ' recording is enabled.
        Plug({})
        Assert.That(Ctl("Button1").Text, [Is].EqualTo("Complex-1"))
        Assert.That(Ctl("Button2").Enabled)
    End Sub

    <Test>
    Public Sub ASlotOrASavedComplexIsShown()
        Plug(OneProgram)
        CType(Ctl("Button1"), Button).PerformClick()
        ' One program of 7 minutes totals 00:07:00; the three-minute gap is added only between
        ' programs.
        AssertShown("Complex-1", "1", "00:07:00", {"1|en beta"})
        CType(Ctl("ListView4"), ListView).Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Three").Selected = True
        ' A saved complex shows under its own name: 3 programs of 12 minutes plus 2 gaps of 3 give
        ' 36 + 6 = 42 minutes.
        AssertShown("Three", "3", "00:42:00", {"1|en alpha", "2|en program I", "3|en beta"})
    End Sub

    <Test>
    Public Sub DroppedComplexesFillTheSlotsAndThreeAllowRecording()
        ' Recording stays disabled while fewer than three slots hold a complex.
        Plug(New Byte(6999) {})
        Assert.That(Ctl("Button2").Enabled, [Is].False)
        Drop("Button1", "One")
        Drop("Button3", "Two")
        Assert.That(Ctl("Button2").Enabled, [Is].False)
        Drop("Button4", "Three")
        Assert.That(File.ReadAllLines("data/k3"), [Is].EqualTo({"0,0,0", "1,0,0", "0,0,1", "12"}))
        Assert.That(Ctl("Button4").Text, [Is].EqualTo("Three"))
        Assert.That(Ctl("Button4").BackColor, [Is].EqualTo(Color.Blue))
        Assert.That(Ctl("Button2").Enabled)
    End Sub

    <Test>
    Public Sub TheSlotsAreRecordedInWholeReportsAndReadBackAfterReplugging()
        FillSlots()
        CType(Ctl("Button2"), Button).PerformClick()
        Dim memory As Byte() = File.ReadAllBytes("device.bin")
        ' The device keeps exactly the length announced with &H33, so a multiple of 64 shows that
        ' the program pads its data to whole reports.
        Assert.That(memory.Length Mod 64, [Is].EqualTo(0))
        Assert.That(File.ReadAllBytes("data/saving_file"), [Is].EqualTo(memory))
        ' Moving the file out and back over two ticks replugs the device, so the slots are read
        ' again from what was recorded.
        File.Move("device.bin", "outside/device.bin")
        Tick()
        File.Move("outside/device.bin", "device.bin")
        Tick()
        ' Each entry is slot digit, bar, complex name, in the order FillSlots dropped Three, One
        ' and Two.
        For Each k As String In {"1|Three", "2|One", "3|Two"}
            Assert.That(File.ReadAllLines("data/k" & k(0)), [Is].EqualTo(File.ReadAllLines("profile/" & k.Substring(2) & ".pbt")))
        Next
        CType(Ctl("Button1"), Button).PerformClick()
        ' Read back, slot 1 is called Complex-1 rather than Three but keeps its programs, time and
        ' minutes.
        AssertShown("Complex-1", "3", "00:42:00", {"1|en alpha", "2|en program I", "3|en beta"})
        Assert.That(Ctl("ComboBox2").Text, [Is].EqualTo("12"))
    End Sub

    <Test>
    Public Sub ASetOverTheLimitIsNotRecorded()
        ' Gives the program behind FNI2.txt 250 frequencies; Big repeats seven times the line that
        ' saving writes for it, so set 1 goes over the limit.
        Lines("enbase/FNI2.txt", String.Join(";", Enumerable.Range(1, 250)))
        Unicode("profile/Big.pbt", Enumerable.Repeat("0,1,0", 7).Concat({"3"}).ToArray())
        Reopen()
        Plug(Fresh)
        Drop("Button1", "Big")
        Drop("Button3", "One")
        Drop("Button4", "One")
        Assert.That(MessageOf(Sub() CType(Ctl("Button2"), Button).PerformClick()), [Is].EqualTo("Too long file recording, delete some of the program"))
        ' The refused recording writes nothing, and Button2 stays enabled for another try.
        Assert.That(File.ReadAllBytes("device.bin"), [Is].EqualTo(Fresh))
        Assert.That(Ctl("Button2").Enabled)
    End Sub

    <Test>
    Public Sub RecordingToADeviceUnpluggedMeanwhileFailsWithAMessage()
        FillSlots()
        ' The device's Write now throws IOException, and the program shows that message after
        ' "Exception: ".
        File.Delete("device.bin")
        Assert.That(MessageOf(Sub() CType(Ctl("Button2"), Button).PerformClick()), Does.StartWith("Exception: The device is not connected."))
        Assert.That(File.Exists("device.bin"), [Is].False)
    End Sub

End Class
