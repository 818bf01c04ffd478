Option Compare Text
Imports System.Text
Imports System.IO
Imports HidLibrary
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents CountPrograms As System.Windows.Forms.Label
    Friend WithEvents TimeComplex As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TheComplex As System.Windows.Forms.ListView

    'Переменные для работы с устройствами по USB HID
    Private HidDeviceList() As HidDevice
    Private HidPIC18 As HidDevice
    Dim PIC18Detected As Boolean
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            'Записываем программу
            Button2.Enabled = False   'Выключаем возможность записи повторно, пока не закончим предыдущую запись
            Save_file() ' Формируем сведения для записи на устройство
            ' Both loops below write index 64, so the output report must be at least 65 bytes:
            ' byte 0 plus 64 data bytes.
            Dim outputData(HidPIC18.Capabilities.OutputReportByteLength - 1) As Byte
            ' Выходной массив для передачи значений (размер выходного массива задается свойствами устройства)
            Dim inputData(HidPIC18.Capabilities.InputReportByteLength - 1) As Byte
            ' Входной массив для приема значений (размер входного массива задается свойствами устройства)
            ' а также переменные, конкретно под данный проект
            Dim MyReport As HidDeviceData

            If HidPIC18.IsOpen = False Then HidPIC18.OpenDevice() 'Открываем устройство для чтения и записи, если оно еще не открыто
            Dim data As Byte() = My.Computer.FileSystem.ReadAllBytes("data/saving_file")
            Dim kol_bite_f As Integer = data.Length
            ' Pads the file to whole 64-byte packets. The second Mod stops a full 64-byte pad on
            ' an exact multiple: 100 bytes gets 28 zeros (128), and 128 gets none.
            Dim kol_dob As Integer = (64 - (kol_bite_f Mod 64))
            kol_dob = kol_dob Mod 64
            If kol_dob > 0 Then
                Dim padding(kol_dob - 1) As Byte
                ' The zeros are appended to the file on disk, so the file is re-read below for the
                ' padded data and length.
                My.Computer.FileSystem.WriteAllBytes("data/saving_file", padding, True)
            End If
            data = My.Computer.FileSystem.ReadAllBytes("data/saving_file")
            kol_bite_f = data.Length
            ' Checked on the padded length; 6912 is 108 packets of 64 bytes.
            If kol_bite_f > 6912 Then
                Select Case language
                    Case 0
                        MsgBox("Слишком длинный файл для записи, удалите некоторые программы")
                    Case 1
                        MsgBox("Too long file recording, delete some of the program")
                    Case 2
                        MsgBox("Πάρα πολύ καιρό καταγραφή του αρχείου, διαγράψτε ορισμένες από το πρόγραμμα")
                End Select
                Button2.Enabled = True
                Exit Sub
            End If
            outputData(0) = 0 'Так как мы работаем без ReportID, то первым байтом в передаваемом массиве всегда будет 0 (без отсылки)
            outputData(1) = &H33 'Код операции (записать данные в память программ)
            ' The length goes big-endian: 6912 = &H1B00 is sent as &H1B, then &H00.
            outputData(2) = CByte(kol_bite_f \ &H100) 'сколько байт идет после
            outputData(3) = CByte(kol_bite_f Mod &H100)
            For i As Integer = 4 To 64 Step 1
                outputData(i) = 0
            Next
            'Отправляем на устройство код операции и количество байт
            HidPIC18.Write(outputData)
            'Устройство принимает пакеты и по завершению записи формирует ответный пакет, который мы ниже принимаем 
            'и избавляемся от него, т.к. нам ответ не нужен
            MyReport = HidPIC18.Read()
            'Настраиваем шкалу на количество пакетов
            ProgressBar1.Maximum = Math.Ceiling(kol_bite_f / 64) - 1
            ProgressBar1.Visible = True
            ' Byte 0 keeps the 0 from the header, and bytes 1 to 64 take the next 64 file bytes.
            ' Because of the padding, the last packet is always full. Each Write waits on a Read
            ' before the next packet goes out.
            For p As Double = 0 To Math.Ceiling(kol_bite_f / 64) - 1 Step 1
                For q As Integer = 0 To 63 Step 1
                    outputData(q + 1) = data((p * 64) + q)
                Next
                ' Now send data.
                HidPIC18.Write(outputData)
                ' Read data from the device.
                MyReport = HidPIC18.Read()
                ' Отображаем в шкале готовности количество отправленных пакетов
                ProgressBar1.Value = p
            Next p
            HidPIC18.CloseDevice()
            Button2.Enabled = True   'Включаем возможность повторной записи
            ProgressBar1.Visible = False
        Catch ex As Exception
            DisplayException(Me.Name, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Polls for the device. PIC18Detected latches on the first sighting, so the stored sets are
    ''' read once per connection. They are read again only after a tick finds no device.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        'Это таймер, он проверяет наличие подключения устройства
        Try
            'Проверяем наличие МК по USB HID
            HidDeviceList = HidDevices.Enumerate(&HFC98, 1)
            If HidDeviceList.Length > 0 Then 'Если МК обнаружен
                If PIC18Detected = False Then
                    ' Only the first matching device is used.
                    HidPIC18 = HidDeviceList(0) ' Устанавливаем устройство поиска МК
                    PictureBox10.Visible = True
                    Select Case language
                        Case 0
                            Label18.Text = "Прибор подключен"
                        Case 1
                            Label18.Text = "The device is connected"
                        Case 2
                            Label18.Text = "Η συσκευή συνδέθηκε"
                    End Select
                    PictureBox10.Refresh()
                    Label18.Refresh()
                    ' The latch is set before the transfer, so a transfer that throws is not
                    ' retried until the device disappears. The outer Catch hides the exception.
                    PIC18Detected = True

                    Dim HidPIC18outputData(HidPIC18.Capabilities.OutputReportByteLength - 1) As Byte
                    ' Выходной массив для передачи значений (размер выходного массива задается свойствами устройства)
                    Dim HidPIC18inputData(HidPIC18.Capabilities.InputReportByteLength - 1) As Byte
                    ' Входной массив для приема значений (размер входного массива задается свойствами устройства)
                    If HidPIC18.IsOpen = False Then HidPIC18.OpenDevice()

                    Dim inputData As HidDeviceData

                    HidPIC18outputData(0) = &H0 ' Required first byte. If report format used on device is, for example, 
                    ' Report #1 Input(10) below, this value will not be transmitted. If only a 
                    ' single report format is used, report ID is not required and byte 0 can be
                    ' set as number other than 0.
                    HidPIC18outputData(1) = &H34 'Код задания на чтение количества байт програм

                    HidPIC18.Write(HidPIC18outputData)
                    inputData = HidPIC18.Read()
                    ' The count comes back big-endian in bytes 2 and 3, the same positions the
                    ' header in Button2_Click uses.
                    Dim BytCount As Integer = (inputData.Data(2) * 256) + (inputData.Data(3)) 'читаем фактическое количество байт в памяти
                    Try
                        ' WriteAllBytes below appends, so the old file must go first. If the file
                        ' is missing, DeleteFile throws and the error is ignored.
                        My.Computer.FileSystem.DeleteFile("data/reading_file")
                    Catch ex As Exception
                    End Try
                    ' A device with nothing stored reports 0, which reads no packet; the bar is kept
                    ' at a Maximum of 0, since ProgressBar rejects -1 by throwing.
                    ProgressBar1.Maximum = Math.Max(0, Math.Ceiling(BytCount / 64) - 1)
                    ProgressBar1.Visible = True
                    For p As Double = 0 To Math.Ceiling(BytCount / 64) - 1 Step 1
                        ' The same &H34 request is resent for every packet. Bytes 1 to 64 of each
                        ' reply are appended to the file.
                        HidPIC18.Write(HidPIC18outputData)
                        inputData = HidPIC18.Read()
                        Dim data(63) As Byte
                        For q As Integer = 0 To 63 Step 1
                            data(q) = inputData.Data(q + 1)
                        Next

                        ProgressBar1.Value = p
                        My.Computer.FileSystem.WriteAllBytes("data/reading_file", data, True)
                    Next
                    ProgressBar1.Visible = False
                    ' 6913 matches the 6912-byte write limit. Only a set within the limit gets the
                    ' slot colours, and Button2 can only be enabled later while all three colours
                    ' are set.
                    If BytCount < 6913 Then
                        Button2.Enabled = True
                        Button1.BackColor = Color.Red
                        Button3.BackColor = Color.LimeGreen
                        Button4.BackColor = Color.Blue
                        Select Case language
                            Case 0
                                Button1.Text = "Комплекс-1"
                                Button3.Text = "Комплекс-2"
                                Button4.Text = "Комплекс-3"
                            Case 1
                                Button1.Text = "Complex-1"
                                Button3.Text = "Complex-2"
                                Button4.Text = "Complex-3"
                            Case 2
                                Button1.Text = "Ενότητα-1"
                                Button3.Text = "Ενότητα-2"
                                Button4.Text = "Ενότητα-3"
                        End Select
                        Button1.Enabled = True
                        Button3.Enabled = True
                        Button4.Enabled = True
                        Call read_file()
                    Else
                        Button1.Enabled = True
                        Button3.Enabled = True
                        Button4.Enabled = True
                        Call read_file()
                    End If
                End If
            Else  'Если нет подключения уствройства
                PictureBox10.Visible = False
                Select Case language
                    Case 0
                        Label18.Text = "Нет связи"
                    Case 1
                        Label18.Text = "No connection"
                    Case 2
                        Label18.Text = "Χωρίς σύνδεση"
                End Select
                Button2.Enabled = False
                ProgressBar1.Visible = False
                ' Clears the display only while a slot button has focus, because only then can it
                ' be showing device data.
                If PIC18Detected = True AndAlso ((Button1.Focused) Or (Button3.Focused) Or (Button4.Focused)) Then
                    TheComplex.Items.Clear()
                    TimeComplex.ResetText()
                    CountPrograms.ResetText()
                    Label19.ResetText()
                End If
                ' LightSlateGray marks a slot as empty for the colour test in the drop handlers.
                Button1.BackColor = Color.LightSlateGray
                Button3.BackColor = Color.LightSlateGray
                Button4.BackColor = Color.LightSlateGray
                Select Case language
                    Case 0
                        Button1.Text = "Пусто"
                        Button3.Text = "Пусто"
                        Button4.Text = "Пусто"
                    Case 1
                        Button1.Text = "Empty"
                        Button3.Text = "Empty"
                        Button4.Text = "Empty"
                    Case 2
                        Button1.Text = "Κενή θέση"
                        Button3.Text = "Κενή θέση"
                        Button4.Text = "Κενή θέση"
                End Select
                Button1.Enabled = False
                Button3.Enabled = False
                Button4.Enabled = False
                PIC18Detected = False
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ListView4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView4.MouseDown
        Try
            'Тащим программу из списока доступных программ
            ListView4.DoDragDrop(ListView4.SelectedIndices(0).ToString, DragDropEffects.Copy Or DragDropEffects.Move)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Button1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Button1.DragEnter
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
    Private Sub Button3_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Button3.DragEnter
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
    Private Sub Button4_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Button4.DragEnter
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub Button1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Button1.DragDrop
        Try
            ' The index text becomes a ListView4 row again. That row's text must name a file in
            ' profile/ without the .pbt extension.
            Button1.Text = ListView4.Items(CInt(e.Data.GetData(DataFormats.Text).ToString)).Text
            ' Overwrites the slot file that Button1_Click reads.
            My.Computer.FileSystem.CopyFile("profile/" + Button1.Text + ".pbt", "data/k1", True)

            Button1.BackColor = Color.Red
            ' Button2 is enabled only when all three slots carry their fill colours, whether each
            ' was filled from the device or by a drop.
            If Button1.BackColor = Color.Red And Button3.BackColor = Color.LimeGreen And Button4.BackColor = Color.Blue Then
                Button2.Enabled = True
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Button3_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Button3.DragDrop
        Try
            Button3.Text = ListView4.Items(CInt(e.Data.GetData(DataFormats.Text).ToString)).Text
            My.Computer.FileSystem.CopyFile("profile/" + Button3.Text + ".pbt", "data/k2", True)
            Button3.BackColor = Color.LimeGreen
            If Button1.BackColor = Color.Red And Button3.BackColor = Color.LimeGreen And Button4.BackColor = Color.Blue Then
                Button2.Enabled = True
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Button4_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Button4.DragDrop
        Try
            Button4.Text = ListView4.Items(CInt(e.Data.GetData(DataFormats.Text).ToString)).Text
            My.Computer.FileSystem.CopyFile("profile/" + Button4.Text + ".pbt", "data/k3", True)
            Button4.BackColor = Color.Blue
            If Button1.BackColor = Color.Red And Button3.BackColor = Color.LimeGreen And Button4.BackColor = Color.Blue Then
                Button2.Enabled = True
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Loads profile/&lt;name&gt;.pbt into ListView2 and totals its run time. Each line is "a,b,c",
    ''' except one comma-free number that sets ComboBox2.
    ''' </summary>
    Private Sub ListView4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView4.SelectedIndexChanged
        'Инициируем выбор программы из базы для просмотра и редактирования
        Dim f As StreamReader ' Описываем переменную для открытия файла с программной конфигурацией
        Try
            Dim ind As Integer 'Номер выбранной записи в списке
            Dim s_name As String  ' Строка название программы
            Dim str As String 'Строка, в которую будем читать первую строку программы из файла
            Dim str_po As Integer
            Dim obrab1 As Integer
            Dim sim As Integer
            Dim nom As Integer 'Номер строки в списке
            ' This handler also fires when the selection is cleared. SelectedIndices(0) then
            ' throws, and the handler exits through the Catch.
            ind = ListView4.SelectedIndices(0)
            s_name = ListView4.Items(ind).Text
            TextBox1.Text = s_name
            Label19.Text = s_name

            s_name = "profile/" + s_name + ".pbt"
            f = New StreamReader(s_name)
            nom = 0
            ListView2.Items.Clear()
            Dim obrab As String
            ' Do...Loop Until runs the body before testing, so an empty file gives Nothing from
            ' ReadLine. str.Length then throws, leaving ListView2 cleared.
            Do
                str = f.ReadLine 'Чтение первой строки из файла
                str_po = str.Length
                obrab1 = 1
                sim = InStr(obrab1, str, ",")
                ' InStr returns 0 when there is no comma, which makes this negative.
                If (sim - obrab1) < 0 Then
                    ' The stored number is 1-based.
                    ComboBox2.SelectedIndex = str - 1
                    GoTo NextLine
                End If
                obrab = Mid(str, obrab1, (sim - obrab1))
                obrab1 = sim + 1
                ListView2.Items.Add(obrab)
                sim = InStr(obrab1, str, ",")
                obrab = Mid(str, obrab1, (sim - obrab1))
                obrab1 = sim + 1
                ListView2.Items.Item(nom).SubItems.Add(obrab)
                ' The third field is everything after the second comma, further commas included.
                obrab = Mid(str, obrab1, str_po)
                ListView2.Items.Item(nom).SubItems.Add(obrab)
' nom also advances on the number line, so that line must come last. Any row after it would index
' past the end of ListView2.
NextLine:       nom = nom + 1
            Loop Until f.EndOfStream
            f.Close()
            'Берем значение прыгунков из программы
            Call read_list()
            CountPrograms.Text = ListView2.Items.Count
            TheComplex.Items.Clear()
            Dim TimeCompl As Integer = 0
            For nom = 0 To ListView2.Items.Count - 1
                ' ListView1 needs at least as many rows as ListView2.
                TheComplex.Items.Add(ListView1.Items(nom).SubItems(0).Text)
                TheComplex.Items(nom).SubItems.Add(ListView1.Items(nom).SubItems(1).Text)
                ' Every ListView2 row needs a SubItems(4) by now, although only three columns are
                ' added above. The text is converted to Integer implicitly.
                TimeCompl = TimeCompl + ListView2.Items.Item(nom).SubItems(4).Text
            Next
            If ListView2.Items.Count > 0 Then
                ' Adds 3 for each gap between programs: 10, 20 and 15 give 45 + 2 * 3 = 51.
                TimeCompl = TimeCompl + ((ListView2.Items.Count - 1) * 3)
            End If
            ' TimeCompl is shown as hours and minutes, with seconds fixed at 00: 51 gives
            ' "00:51:00", and 130 gives "02:10:00".
            TimeComplex.Text = Int(TimeCompl / 60).ToString("00") + ":" + (TimeCompl - Int(TimeCompl / 60) * 60).ToString("00") + ":" + "00"

        Catch ex As Exception
            If f IsNot Nothing Then f.Close()
        End Try
    End Sub
    ''' <summary>
    ''' These reset values use the same formats the slot handlers write.
    ''' </summary>
    Private Sub TabControl1_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TabControl1.Selected
        PictureBox3.Visible = False
        PictureBox4.Visible = False
        TheComplex.Items.Clear()
        Label19.ResetText()
        CountPrograms.Text = "0"
        TimeComplex.Text = "00:00:00"
    End Sub
    ''' <summary>
    ''' Parses data/reading_file into data/k1, data/k2 and data/k3. The buffer holds three header
    ''' sections, then the three-byte records for all three sets. Every offset comes from the
    ''' counts, so zero padding after the last record is never read.
    ''' </summary>
    Public Sub read_file()
        Dim data As Byte() = My.Computer.FileSystem.ReadAllBytes("data/reading_file")
        Dim count As Integer = 0
        Dim duration1 As Byte
        Dim spare1 As Byte
        Dim spare2 As Byte
        Dim records1 As Byte
        ' Set 1 header: the first byte both drives the block skip and gives the number of records
        ' written to data/k1. The third byte, the duration, becomes the last line of data/k1.
        records1 = data(count)
        count = count + 1
        spare1 = data(count)
        count = count + 1
        duration1 = data(count)

        ' Each of the records1 blocks is one length byte plus four bytes per parameter. The blocks
        ' are stepped over, not kept. Example: records1 = 2 with lengths 1 and 2 puts the lengths
        ' at 3 and 8, and the next header starts at 17.
        For I As Integer = 0 To records1 - 1
            count = count + 1
            Dim kol_par As Byte
            kol_par = data(count)
            For II As Integer = 0 To kol_par - 1
                count = count + 4
            Next
        Next
        count = count + 1
        Dim records2 As Byte
        Dim duration2 As Byte
        ' Set 2 header: the first byte both drives the block skip and gives the number of records
        ' written to data/k2. The third byte, the duration, becomes the last line of data/k2.
        records2 = data(count)
        count = count + 1
        spare2 = data(count)
        count = count + 1
        duration2 = data(count)

        For I As Integer = 0 To records2 - 1
            count = count + 1
            Dim kol_par As Byte
            kol_par = data(count)
            For II As Integer = 0 To kol_par - 1
                count = count + 4
            Next
        Next
        count = count + 1

        Dim kol_par1 As Byte
        Dim records3 As Byte
        Dim duration3 As Byte
        Dim spare3 As Byte
        ' Set 3 header: the first byte drives the skip and gives the record count for data/k3. The
        ' third byte becomes the last line of data/k3.
        records3 = data(count)
        count = count + 1
        spare3 = data(count)
        count = count + 1
        duration3 = data(count)
        For I As Integer = 0 To records3 - 1
            count = count + 1
            kol_par1 = data(count)
            For II As Integer = 0 To kol_par1 - 1
                count = count + 4
            Next
        Next
        ' count now points at set 1's first record. The three writers below share it, so they must
        ' run in this order.
        count = count + 1
        '*********************************************************************
        Dim SW As StreamWriter
        Dim Source As String
        ' Encoding.Unicode writes UTF-16 with a byte order mark, and the slot buttons'
        ' StreamReader detects the encoding from that mark.
        SW = New StreamWriter("data/k1", False, System.Text.Encoding.Unicode)
        ' Each record is three bytes written as decimal text; bytes 5, 120, 3 give the line
        ' "5,120,3".
        For I As Integer = 0 To records1 - 1
            Source = ""
            Source = Source + data(count).ToString
            count = count + 1
            Source = Source + ","
            Source = Source + data(count).ToString
            count = count + 1
            Source = Source + ","
            Source = Source + data(count).ToString
            count = count + 1
            SW.WriteLine(Source) 'Собственно записываем ее
        Next
        ' The slot buttons turn this comma-free line into ComboBox2.SelectedIndex (value minus 1),
        ' so it must be at least 1.
        SW.WriteLine(duration1.ToString) 'Собственно записываем ее
        SW.Close()
        SW = New StreamWriter("data/k2", False, System.Text.Encoding.Unicode)
        For I As Integer = 0 To records2 - 1
            Source = ""
            Source = Source + data(count).ToString
            count = count + 1
            Source = Source + ","
            Source = Source + data(count).ToString
            count = count + 1
            Source = Source + ","
            Source = Source + data(count).ToString
            count = count + 1
            SW.WriteLine(Source) 'Собственно записываем ее
        Next
        SW.WriteLine(duration2.ToString) 'Собственно записываем ее
        SW.Close()
        SW = New StreamWriter("data/k3", False, System.Text.Encoding.Unicode)
        For I As Integer = 0 To records3 - 1
            Source = ""
            Source = Source + data(count).ToString
            count = count + 1
            Source = Source + ","
            Source = Source + data(count).ToString
            count = count + 1
            Source = Source + ","
            Source = Source + data(count).ToString
            count = count + 1
            SW.WriteLine(Source) 'Собственно записываем ее
        Next
        SW.WriteLine(duration3.ToString) 'Собственно записываем ее
        SW.Close()
    End Sub
    ''' <summary>
    ''' Same parsing and totals as ListView4_SelectedIndexChanged, but read from data/k1.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim f As StreamReader ' Описываем переменную для открытия файла с программной конфигурацией
        Try
            ' Deselecting raises ListView4_SelectedIndexChanged, which leaves through its Catch
            ' when nothing is selected, so it does not overwrite what this handler shows.
            For I As Integer = 0 To ListView4.Items.Count - 1
                If ListView4.Items(I).Selected = True Then
                    ListView4.Items(I).Selected = False
                End If
            Next
            TextBox1.Text = Button1.Text
            Label19.Text = Button1.Text

            f = New StreamReader("data/k1")

            Dim str As String 'Строка, в которую будем читать первую строку программы из файла
            Dim str_po As Integer
            Dim obrab1 As Integer
            Dim sim As Integer
            Dim nom As Integer 'Номер строки в списке
            nom = 0
            ListView2.Items.Clear()
            Dim obrab As String
            Do
                str = f.ReadLine 'Чтение первой строки из файла
                str_po = str.Length
                obrab1 = 1
                sim = InStr(obrab1, str, ",")
                If (sim - obrab1) < 0 Then
                    ComboBox2.SelectedIndex = str - 1
                    GoTo NextLine
                End If
                obrab = Mid(str, obrab1, (sim - obrab1))
                obrab1 = sim + 1
                ListView2.Items.Add(obrab)
                sim = InStr(obrab1, str, ",")
                obrab = Mid(str, obrab1, (sim - obrab1))
                obrab1 = sim + 1
                ListView2.Items.Item(nom).SubItems.Add(obrab)
                obrab = Mid(str, obrab1, str_po)
                ListView2.Items.Item(nom).SubItems.Add(obrab)
NextLine:       nom = nom + 1
            Loop Until f.EndOfStream
            f.Close()
            'Берем значение прыгунков из программы
            Call read_list()
            CountPrograms.Text = ListView2.Items.Count
            TheComplex.Items.Clear()
            Dim TimeCompl As Integer = 0
            For nom = 0 To ListView2.Items.Count - 1
                TheComplex.Items.Add(ListView1.Items(nom).SubItems(0).Text)
                TheComplex.Items(nom).SubItems.Add(ListView1.Items(nom).SubItems(1).Text)
                TimeCompl = TimeCompl + ListView2.Items.Item(nom).SubItems(4).Text
            Next
            If ListView2.Items.Count > 0 Then
                TimeCompl = TimeCompl + ((ListView2.Items.Count - 1) * 3)
            End If
            TimeComplex.Text = Int(TimeCompl / 60).ToString("00") + ":" + (TimeCompl - Int(TimeCompl / 60) * 60).ToString("00") + ":" + "00"

        Catch ex As Exception
            If f IsNot Nothing Then f.Close()
        End Try
    End Sub
    ''' <summary>
    ''' As Button1_Click, for data/k2.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim f As StreamReader ' Описываем переменную для открытия файла с программной конфигурацией
        Try
            For I As Integer = 0 To ListView4.Items.Count - 1
                If ListView4.Items(I).Selected = True Then
                    ListView4.Items(I).Selected = False
                End If
            Next
            TextBox1.Text = Button3.Text
            Label19.Text = Button3.Text
            f = New StreamReader("data/k2")

            Dim str As String 'Строка, в которую будем читать первую строку программы из файла
            Dim str_po As Integer
            Dim obrab1 As Integer
            Dim sim As Integer
            Dim nom As Integer 'Номер строки в списке
            nom = 0
            ListView2.Items.Clear()
            Dim obrab As String
            Do
                str = f.ReadLine 'Чтение первой строки из файла
                str_po = str.Length
                obrab1 = 1
                sim = InStr(obrab1, str, ",")
                If (sim - obrab1) < 0 Then
                    ComboBox2.SelectedIndex = str - 1
                    GoTo NextLine
                End If
                obrab = Mid(str, obrab1, (sim - obrab1))
                obrab1 = sim + 1
                ListView2.Items.Add(obrab)
                sim = InStr(obrab1, str, ",")
                obrab = Mid(str, obrab1, (sim - obrab1))
                obrab1 = sim + 1
                ListView2.Items.Item(nom).SubItems.Add(obrab)
                obrab = Mid(str, obrab1, str_po)
                ListView2.Items.Item(nom).SubItems.Add(obrab)
NextLine:       nom = nom + 1
            Loop Until f.EndOfStream
            f.Close()
            'Берем значение прыгунков из программы
            Call read_list()
            CountPrograms.Text = ListView2.Items.Count
            TheComplex.Items.Clear()
            Dim TimeCompl As Integer = 0
            For nom = 0 To ListView2.Items.Count - 1
                TheComplex.Items.Add(ListView1.Items(nom).SubItems(0).Text)
                TheComplex.Items(nom).SubItems.Add(ListView1.Items(nom).SubItems(1).Text)
                TimeCompl = TimeCompl + ListView2.Items.Item(nom).SubItems(4).Text
            Next
            If ListView2.Items.Count > 0 Then
                TimeCompl = TimeCompl + ((ListView2.Items.Count - 1) * 3)
            End If
            TimeComplex.Text = Int(TimeCompl / 60).ToString("00") + ":" + (TimeCompl - Int(TimeCompl / 60) * 60).ToString("00") + ":" + "00"


        Catch ex As Exception
            If f IsNot Nothing Then f.Close()
        End Try
    End Sub
    ''' <summary>
    ''' As Button1_Click, for data/k3.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim f As StreamReader ' Описываем переменную для открытия файла с программной конфигурацией
        Try
            For I As Integer = 0 To ListView4.Items.Count - 1
                If ListView4.Items(I).Selected = True Then
                    ListView4.Items(I).Selected = False
                End If
            Next
            TextBox1.Text = Button4.Text
            Label19.Text = Button4.Text
            f = New StreamReader("data/k3")

            Dim str As String 'Строка, в которую будем читать первую строку программы из файла
            Dim str_po As Integer
            Dim obrab1 As Integer
            Dim sim As Integer
            Dim nom As Integer 'Номер строки в списке
            nom = 0
            ListView2.Items.Clear()
            Dim obrab As String
            Do
                str = f.ReadLine 'Чтение первой строки из файла
                str_po = str.Length
                obrab1 = 1
                sim = InStr(obrab1, str, ",")
                If (sim - obrab1) < 0 Then
                    ComboBox2.SelectedIndex = str - 1
                    GoTo NextLine
                End If
                obrab = Mid(str, obrab1, (sim - obrab1))
                obrab1 = sim + 1
                ListView2.Items.Add(obrab)
                sim = InStr(obrab1, str, ",")
                obrab = Mid(str, obrab1, (sim - obrab1))
                obrab1 = sim + 1
                ListView2.Items.Item(nom).SubItems.Add(obrab)
                obrab = Mid(str, obrab1, str_po)
                ListView2.Items.Item(nom).SubItems.Add(obrab)
NextLine:       nom = nom + 1
            Loop Until f.EndOfStream
            f.Close()
            'Берем значение прыгунков из программы
            Call read_list()
            CountPrograms.Text = ListView2.Items.Count
            TheComplex.Items.Clear()
            Dim TimeCompl As Integer = 0
            For nom = 0 To ListView2.Items.Count - 1
                TheComplex.Items.Add(ListView1.Items(nom).SubItems(0).Text)
                TheComplex.Items(nom).SubItems.Add(ListView1.Items(nom).SubItems(1).Text)
                TimeCompl = TimeCompl + ListView2.Items.Item(nom).SubItems(4).Text
            Next
            If ListView2.Items.Count > 0 Then
                TimeCompl = TimeCompl + ((ListView2.Items.Count - 1) * 3)
            End If
            TimeComplex.Text = Int(TimeCompl / 60).ToString("00") + ":" + (TimeCompl - Int(TimeCompl / 60) * 60).ToString("00") + ":" + "00"

        Catch ex As Exception
            If f IsNot Nothing Then f.Close()
        End Try
    End Sub

End Class
