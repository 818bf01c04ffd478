' Serializes the three stored complexes into one byte file, switches the interface language,
' copies details to the clipboard and resets tree highlighting. Save_file reads each index file
' data/k1 to data/k3 and looks up every listed program's frequency line in the database folder
' held in baza. It collects a header and four bytes per frequency in ListBox5, then appends every
' index line's codes and writes the whole list as bytes. baza is set per language by the ComboBox3
' handler, which Save_file depends on. ListBox5, ListView5 and ListBox6 serve as scratch buffers,
' and the clipboard handlers read ListBox2 and ListView1 as filled elsewhere in the form.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works in two passes over the same index files: the first emits, per complex, a three-entry
    ''' header followed by four bytes for every frequency of each listed program; the second appends
    ''' the three code fields of every index line. Every ListBox5 entry becomes one byte at the end,
    ''' so each value must fit in 0-255 or the conversion throws.
    ''' </summary>
    Public Sub Save_file()
        'Условия:
        'Размер комплекса должен быть меньше 255
        'Сохраняется 31 бит
        ListBox5.Items.Clear() 'Берем все данные в listbox5, а потом сохраняем байтами
        ' Slot numbers 1 to 3 select the index files data/k1, data/k2 and data/k3.
        Dim slot As Integer = 1
        Dim namefile As String = Nothing 'имя файла программы

        Do
            ' Each index line has the form complexCode,programCode,position. The file must hold at
            ' least one line, because the Do loop calls ReadLine before testing EndOfStream and a
            ' Nothing line would fail on Length.
            Dim sr As New StreamReader("data/k" + slot.ToString) 'Сохраняем три комплекса
            Dim k As Integer = 0
            Dim kol_com As Integer
            Dim codekom As String, m As String
            Dim codestring As String
            ' ListView5 is emptied for every slot, so row k lines up with the k-th line read from
            ' the current file only.
            ListView5.Items.Clear()
            Do
                codestring = sr.ReadLine 'читаем строку
                Dim LString As Integer = codestring.Length 'длина строки

                'стартовая позиция, код комплекса, разделитель и номер программы 
                'в комплексе разделенны запятой
                Dim strt As Integer = 1
                ' InStr is 1-based and returns 0 when no comma is found, so rzd - strt >= 0 holds
                ' only for lines containing a comma; other lines add no row.
                Dim rzd As Integer = InStr(strt, codestring, ",", CompareMethod.Text)
                If rzd - strt >= 0 Then
                    ' For "2,14,3": rzd is 2, so the complex code is "2" and strt moves to 3; the
                    ' next InStr finds the comma at 5, giving program code "14" and strt 6.
                    codekom = Mid(codestring, strt, rzd - strt) 'код комплекса
                    strt = rzd + 1 'новая стартовая позиция
                    ListView5.Items.Add(codekom)
                    '********************************************************************************************************
                    rzd = InStr(strt, codestring, ",", CompareMethod.Text)
                    ' A second comma must exist: if InStr returns 0 here, the length rzd - strt is
                    ' negative and Mid throws.
                    codekom = Mid(codestring, strt, rzd - strt) 'код программы
                    strt = rzd + 1 'новая стартовая позиция
                    ListView5.Items(k).SubItems.Add(codekom)
                    '********************************************************************************************************
                    codekom = Mid(codestring, strt, LString) 'позиция программы в комплексе
                    ListView5.Items(k).SubItems.Add(codekom)
                End If
                ' k counts every line read, including lines without a comma.
                k += 1
            Loop Until sr.EndOfStream
            ' kol_com is one less than the number of lines read, so the program loop below covers
            ' rows 0 to kol_com - 1; with a one-line file kol_com is 0 and no program is expanded.
            kol_com = k - 1
            sr.Close()
 '/////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
            'В ListView5 мы свели весь комплекс
            ListBox5.Items.Add(kol_com.ToString)
            '*************************************************************
            ListBox5.Items.Add(3) 'здесь записаны пустые
            ' Each complex block starts with three entries in this order: kol_com, the constant 3,
            ' and codestring, which still holds the last line read from the index file.
            ListBox5.Items.Add(codestring)
            For i As Integer = 0 To kol_com - 1
                '**************************************************************************************************************************************************
                'вычитываем по строки
                m = ListView5.Items(i).SubItems(0).Text 'код комплекса
                ' The complex code picks the program file prefix; m is a String, so each Case
                ' compares it as a number, and codes 0 to 4 map to the five prefixes.
                Select Case m
                    Case 0
                        namefile = "FNI"
                    Case 1
                        namefile = "FI"
                    Case 2
                        namefile = "FGH"
                    Case 3
                        namefile = "FEL"
                    Case 4
                        namefile = "FMP"
                End Select
                '**************************************************************************************************************************************
                namefile += ListView5.Items(i).SubItems(1).Text + 1 & ".txt" 'код программы

                ' The name was completed just above by adding 1 numerically to the program code,
                ' so complex code 0 with program code "14" opens FNI15.txt inside the baza folder
                ' chosen by the language handler.
                Dim s As New StreamReader(baza + namefile) 'программы записываем в listbox6
                ' ListBox6 is cleared for every program so that its item indexes equal zero-based
                ' line numbers in the program file.
                ListBox6.Items.Clear()
                Do
                    ListBox6.Items.Add(s.ReadLine)
                Loop Until s.EndOfStream
                s.Close()
                Dim mm As String = ListView5.Items(i).SubItems(2).Text 'позиция программы в комплексе

                ' The position field selects a zero-based line of the program file; a position at
                ' or beyond the line count throws.
                Dim m1 As Object = ListBox6.Items(mm) 'находим программу

                ' Frequencies are separated by semicolons, so the count is the split's upper bound
                ' plus one: "10;20;30" gives 3, and a line with no semicolon counts as one
                ' frequency.
                Dim freqCount As Integer = UBound(Split(m1, ";")) + 1 'количество частот
                ListBox5.Items.Add(freqCount.ToString)

                '****************************************************************************************************************************************
                Dim freqs() As String = Split(m1, ";") 'частоты программы

                For j As Integer = 0 To freqs.Count - 1

                    ' Each frequency is scaled and rounded, then split into four base-256 digits,
                    ' most significant first. For 1 Hz: sum = 85899, sum1 = 0, sum2 = 1, sum3 =
                    ' floor(20363 / 256) = 79, sum4 = 20363 - 20224 = 139. A scaled value needing
                    ' more than four bytes makes sum1 exceed 255, which the final Byte conversion
                    ' cannot store.
                    Dim sum As Object = System.Math.Round(freqs(j) * 85899.34592)
                    Dim sum1 As Object = System.Math.Floor(sum / 16777216)
                    Dim sum2 As Object = System.Math.Floor((sum - sum1 * 16777216) / 65536)
                    Dim sum3 As Object = System.Math.Floor((sum - sum1 * 16777216 - sum2 * 65536) / 256)
                    Dim sum4 As Object = System.Math.Floor(sum - sum1 * 16777216 - sum2 * 65536 - sum3 * 256)
                    ListBox5.Items.Add(sum1)
                    ListBox5.Items.Add(sum2)
                    ListBox5.Items.Add(sum3)
                    ListBox5.Items.Add(sum4)

                Next
            Next
            slot += 1
        Loop Until slot > 3 ' записываем три комплекса
        'Программы сохранены
        '///////////////////////////////////////////////////////////////////
        'сохраняем оставшиеся 31 бита
        ListView5.Items.Clear()
        ' The second pass re-reads the same three index files and, for every line with a comma,
        ' appends its complex code, program code and position as three separate entries after all
        ' the frequency blocks.
        For slot1 As Integer = 1 To 3 '3 файла
            Dim sr As New StreamReader("data/k" + slot1.ToString) 'по количеству комплексов
            Do
                Dim codestring As String = sr.ReadLine 'читаем строку
                Dim LString As Integer = codestring.Length 'длина строки

                'стартовая позиция, код комплекса, разделитель и номер программы 
                'в комплексе разделенны запятой
                Dim strt As Integer = 1
                ' Same comma parsing as the first pass, but the fields go straight into ListBox5
                ' with no row counter.
                Dim rzd As Integer = InStr(strt, codestring, ",", CompareMethod.Text)
                If rzd - strt >= 0 Then
                    Dim codekom As String = Mid(codestring, strt, rzd - strt) 'код комплекса
                    strt = rzd + 1 'новая стартовая позиция
                    ListBox5.Items.Add(codekom)
                    '********************************************************************************************************
                    rzd = InStr(strt, codestring, ",", CompareMethod.Text)
                    codekom = Mid(codestring, strt, rzd - strt) 'код программы
                    strt = rzd + 1 'новая стартовая позиция
                    ListBox5.Items.Add(codekom) 'Занимает 1 бит
                    '********************************************************************************************************
                    codekom = Mid(codestring, strt, LString) 'позиция программы в комплексе
                    ListBox5.Items.Add(codekom) 'Занимает 1 бит
                End If
            Loop Until sr.EndOfStream
            sr.Close()
            ' The byte array is rebuilt from all of ListBox5 on each of the three passes, and
            ' WriteAllBytes with append False replaces the file every time, so after the third
            ' pass data/saving_file holds the frequency blocks followed by the codes from all
            ' three index files.
            Dim recording(ListBox5.Items.Count - 1) As Byte
            For i As Integer = 0 To ListBox5.Items.Count - 1
                ' Each item is converted to Byte implicitly: text such as "14" becomes 14, while
                ' non-numeric text or a value above 255 throws and ends the save before this pass
                ' writes the file.
                recording(i) = ListBox5.Items(i)
            Next
            My.Computer.FileSystem.WriteAllBytes("data/saving_file", recording, False) 'Все комплексы
        Next
    End Sub
    ''' <summary>
    ''' Applies the chosen interface language: stores the index, sets language and baza, relabels
    ''' this form and Form2 to Form4, resets the lists and loads the matching help page.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        'Обновляем язык
        Dim bytes(0) As Byte
        ' The index is kept as one byte in language.ini; a SelectedIndex of -1 cannot be assigned
        ' to a Byte and throws before anything else changes.
        bytes(0) = ComboBox3.SelectedIndex
        My.Computer.FileSystem.WriteAllBytes("language.ini", bytes, False)
        language = ComboBox3.SelectedIndex
        '************************************************************
        'Обновляем изображения
        TabPage1.ImageIndex = 4 + language * 8
        ' The image list holds eight images per language, so each tab adds language * 8 to its
        ' base index; for English (1) TabPage1 to TabPage4 get 12, 13, 10 and 15.
        TabPage2.ImageIndex = 5 + language * 8
        TabPage3.ImageIndex = 2 + language * 8
        TabPage4.ImageIndex = 7 + language * 8

        '*************************************************************
        Dim helpPage As String = Nothing
        ' Case 0 is Russian, 1 English and 2 Greek; each case sets baza, the database folder
        ' Save_file reads program files from, plus the matching help file.
        Select Case language
            Case 0
                baza = "rubase/"
                Label26.Text = "Найти"
                Label3.Text = "Комплексы"
                Label4.Text = "Информация"
                Label22.Text = "Название:"
                Label5.Text = "Количество программ:"
                Label1.Text = "Длительность:"
                Label6.Text = "Состав комплекса:"
                Label2.Text = "Прибор"
                Button2.Text = "Запись"
                Label8.Text = "Управление прибором"
                TheComplex.Columns(1).Text = "Название программы"
                Label9.Text = "Создание комплекса"
                Label12.Text = "Программы"
                Label10.Text = "Название комплекса"
                Label14.Text = "База данных программ"
                Label11.Text = "Длительность частоты в минутах:"
                Label15.Text = "Длительность всего комплекса:"
                Label16.Text = "Список комплексов"
                Label13.Text = "Описание программы"
                ListView1.Columns(1).Text = "Программа"
                ListView1.Columns(2).Text = "Кол-во частот"
                ListView1.Columns(3).Text = "Длительность"
                ' ListBox2 is relabelled in place at items 1 and 3, so when it is non-empty it
                ' must hold at least four items.
                If ListBox2.Items.Count > 0 Then
                    ListBox2.Items(1) = "Количество частот:"
                    ListBox2.Items(3) = "Частоты:"
                End If
                Label7.Text = "Параметры программы"
                Label21.Text = "О программе"
                Label20.Text = "Язык интерфейса"
                ' Refresh repaints the third tab so its relabelled controls show the new text at
                ' once.
                TabControl1.TabPages(2).Refresh()

                ' ComboBox1 is refilled with the five category names in the same order for every
                ' language, so its indexes keep the same meaning after a switch.
                ComboBox1.Items.Clear()
                ComboBox1.Items.Add("Неинфекционные")
                ComboBox1.Items.Add("Инфекционные")
                ComboBox1.Items.Add("Авторские комплексы")
                ComboBox1.Items.Add("Частоты химических элементов")
                ComboBox1.Items.Add("Мои программы")

                'Все кнопки
                Label23.Text = "Руководство пользователя"
                Label24.Text = "Техническая поддержка"
                ' Application.StartupPath is the executable's folder; the page built here is
                ' loaded into WebBrowser1 at the end of the method.
                helpPage = Application.StartupPath + "/help/help-ru.htm"
                ToolTip1.SetToolTip(PictureBox1, "Создать новый комплекс")
                ToolTip1.SetToolTip(PictureBox2, "Сохранить комплекс")
                ToolTip1.SetToolTip(PictureBox7, "Переместить выбранную программу вверх")
                ToolTip1.SetToolTip(PictureBox8, "Переместить выбранную программу вниз")
                ToolTip1.SetToolTip(PictureBox9, "Удалить выбранную программу")
                ToolTip1.SetToolTip(PictureBox14, "Удалить выбранный комплекс")
                ToolTip1.SetToolTip(PictureBox13, "Экспортировать выбранный комплекс")
                ToolTip1.SetToolTip(PictureBox12, "Импортировать комплекс")
                ToolTip1.SetToolTip(TreeView1, "Щелкните два раза на необходимой программе для добавления в комплекс")
                ToolTip1.SetToolTip(PictureBox6, "Экспортировать-Мои программы-")
                ToolTip1.SetToolTip(PictureBox16, "Импортировать -Мои программы-")
                ToolTip1.SetToolTip(PictureBox5, "Создать программу")
                ToolTip1.SetToolTip(PictureBox4, "Редактировать программу")
                ToolTip1.SetToolTip(PictureBox3, "Удалить программу")

                ' Form2, Form3 and Form4 are relabelled through their default form instances.
                Form2.Text = "Создание программы"
                Form2.Label2.Text = "Частоты"
                Form2.ListView1.Columns(1).Text = "Частота"
                Form2.Label1.Text = "Название программы"
                Form2.Label3.Text = "Количество частот:"
                Form2.Button1.Text = "Сохранить"
                Form2.Button2.Text = "Отмена"

                Form3.Text = "Редактирование частоты"
                Form3.Label1.Text = "Частота(Гц)"
                Form3.Button1.Text = "Сохранить"
                Form3.Button2.Text = "Отмена"

                Form4.Label4.Text = "Программа"
                Form4.Label5.Text = "Входит в состав следующих комплексов:"
                Form4.TextBox1.Text = "Сначала удалите программу из этих комплексов и попробуйте снова"
                Form4.Button2.Text = "Отмена"
                Form4.Text = "Удаление программы"

                'Описание в программах 
                TextBox3.Text = "Данная версия программы предназначена для работы с устройствами Norvatro MF. При работе устройства частоты входящие в программу генерируются одновременно, реализован режим мультичастотности. Программы входящие в комплекс выполняются последовательно с паузой между программами в 3 минуты."

            ' Same controls in the same order as the Russian case, with English text and the
            ' enbase folder.
            Case 1
                baza = "enbase/"
                Label26.Text = "Find"
                Label3.Text = "Complexes"
                Label4.Text = "Information"
                Label22.Text = "Name:"
                Label5.Text = "Number of programs:"
                Label1.Text = "Duration:"
                Label6.Text = "Structure of the complex:"
                Label2.Text = "Device"
                Button2.Text = "Record"
                Label8.Text = "Control device"
                TheComplex.Columns(1).Text = "Program name"
                Label9.Text = "Creation of a complex"
                Label12.Text = "Programs"
                Label10.Text = "Complex name"
                Label14.Text = "Programs database"
                Label11.Text = "Frequency duration in minutes:"
                Label15.Text = "Whole complex duration:"
                Label16.Text = "List of complexes"
                Label13.Text = "Program description"
                ListView1.Columns(1).Text = "Program"
                ListView1.Columns(2).Text = "Number of frequencies"
                ListView1.Columns(3).Text = "Duration"
                If ListBox2.Items.Count > 0 Then
                    ListBox2.Items(1) = "Number of frequencies:"
                    ListBox2.Items(3) = "Frequencies:"
                End If
                Label7.Text = "Options program"
                Label21.Text = "About the program"
                Label20.Text = "Interface language"
                TabControl1.TabPages(2).Refresh()
                ComboBox1.Items.Clear()
                ComboBox1.Items.Add("Non-infectious")
                ComboBox1.Items.Add("Infectious")
                ComboBox1.Items.Add("Author complexes")
                ComboBox1.Items.Add("Frequency chemical elements")
                ComboBox1.Items.Add("My programms")

                'Все кнопки
                Label23.Text = "User guide"
                Label24.Text = "Technical support"
                helpPage = Application.StartupPath + "/help/help-en.htm"
                ToolTip1.SetToolTip(PictureBox1, "Create new complex")
                ToolTip1.SetToolTip(PictureBox2, "Save complex")
                ToolTip1.SetToolTip(PictureBox7, "Move selected up")
                ToolTip1.SetToolTip(PictureBox8, "Move selected down")
                ToolTip1.SetToolTip(PictureBox9, "To delete the selected program")
                ToolTip1.SetToolTip(PictureBox14, "Remove selected complex")
                ToolTip1.SetToolTip(PictureBox13, "Export selected complex")
                ToolTip1.SetToolTip(PictureBox12, "Import complex")
                ToolTip1.SetToolTip(TreeView1, "Double-click on the desired program to add to the complex")
                ToolTip1.SetToolTip(PictureBox6, "Export-My programs-")
                ToolTip1.SetToolTip(PictureBox16, "Import-My programs-")
                ToolTip1.SetToolTip(PictureBox5, "Create a program")
                ToolTip1.SetToolTip(PictureBox4, "Edit the program")
                ToolTip1.SetToolTip(PictureBox3, "Remove program")

                Form2.Text = "Creation of the program"
                Form2.Label2.Text = "Frequencies"
                Form2.ListView1.Columns(1).Text = "Frequency"
                Form2.Label1.Text = "Name of the program"
                Form2.Label3.Text = "The number of frequencies:"
                Form2.Button1.Text = "Save"
                Form2.Button2.Text = "Cancel"

                Form3.Text = "Editing frequency"
                Form3.Label1.Text = "Frequency (Hz)"
                Form3.Button1.Text = "Save"
                Form3.Button2.Text = "Cancel"

                Form4.Label4.Text = "Program"
                Form4.Label5.Text = "Included in the following complexes:"
                Form4.TextBox1.Text = "First, remove the program from the composition of these complexes and try again"
                Form4.Button2.Text = "Cancel"
                Form4.Text = "Removing the program"
                'Описание в программах 
                TextBox3.Text = "This version of the program is designed to work with Norvatro MF devices. In operation, the frequency included in the program are generated simultaneously implemented multifrequency mode. Programs included in the complex are executed sequentially with a pause between programs in 3 minutes."

            ' Same controls in the same order as the other cases, with Greek text and the grbase
            ' folder.
            Case 2
                baza = "grbase/"
                Label26.Text = "Αναζήτηση"
                Label3.Text = "Ενότητες"
                Label4.Text = "Πληροφορίες"
                Label22.Text = "Ονομασία:"
                Label5.Text = "Αριθμός προγραμμάτων:"
                Label1.Text = "Διάρκεια:"
                Label6.Text = "Προγράμματα στην ενότητα:"
                Label2.Text = "Ενότητες συσκευής"
                Button2.Text = "Εγγραφή"
                Label8.Text = "Έλεγχος συσκευής"
                TheComplex.Columns(1).Text = "Ονομασία προγράμματος"
                Label9.Text = "Δημιουργία νέας ενότητας"
                Label12.Text = "Προγράμματα"
                Label10.Text = "Ονομασία ενότητας"
                Label14.Text = "Λίστα προγραμμάτων"
                Label11.Text = "Διάρκεια συχνότητας σε λεπτά:"
                Label15.Text = "Συνολική διάρκεια ενότητας:"
                Label16.Text = "Λίστα ενοτήτων"
                Label13.Text = "Λεπτομέρειες προγράμματος"
                ListView1.Columns(1).Text = "Προγράμμα"
                ListView1.Columns(2).Text = "Αριθμός συχνοτήτων"
                ListView1.Columns(3).Text = "Διάρκεια"
                If ListBox2.Items.Count > 0 Then
                    ListBox2.Items(1) = "Αριθμός συχνοτήτων:"
                    ListBox2.Items(3) = "Συχνότητες:"
                End If
                Label7.Text = "Επιλογές λογισμικού"
                Label21.Text = "Πληροφορίες λογισμικού"
                Label20.Text = "Γλώσσα διεπαφής"
                TabControl1.TabPages(2).Refresh()
                ComboBox1.Items.Clear()
                ComboBox1.Items.Add("Μη μεταδοτικές")
                ComboBox1.Items.Add("Μεταδοτικές")
                ComboBox1.Items.Add("Ειδικά προγράμματα")
                ComboBox1.Items.Add("Συχνότητες χημικών στοιχείων")
                ComboBox1.Items.Add("Τα προγράμματά μου")

                'Все кнопки
                Label23.Text = "Οδηγιες χρησης"
                Label24.Text = "Τεχνική υποστήριξη"
                helpPage = Application.StartupPath + "/help/help-gr.htm"
                ToolTip1.SetToolTip(PictureBox1, "Δημιουργία νέος ενότητας")
                ToolTip1.SetToolTip(PictureBox2, "Αποθήκευση ενότητας")
                ToolTip1.SetToolTip(PictureBox7, "Μετακίνηση επιλεγμένου προγράμματος προς τα επάνω")
                ToolTip1.SetToolTip(PictureBox8, "Μετακίνηση επιλεγμένου προγράμματος προς τα κάτω")
                ToolTip1.SetToolTip(PictureBox9, "Διαγραφή επιλεγμένου προγράμματος")
                ToolTip1.SetToolTip(PictureBox14, "Διαγραφή επιλεγμένης ενότητας")
                ToolTip1.SetToolTip(PictureBox13, "Εξαγωγή επιλεγμένης ενότητας")
                ToolTip1.SetToolTip(PictureBox12, "Εισαγωγή ενότητας")
                ToolTip1.SetToolTip(TreeView1, "Κάντε διπλό κλικ στο επιθυμητό πρόγραμμα για να προσθέσετε στο συγκρότημα")
                ToolTip1.SetToolTip(PictureBox6, "Εξαγωγή-Τα προγράμματά μου-")
                ToolTip1.SetToolTip(PictureBox16, "Εισαγωγή -Τα προγράμματά μου-")
                ToolTip1.SetToolTip(PictureBox5, "δημιουργήσετε ένα πρόγραμμα")
                ToolTip1.SetToolTip(PictureBox4, "επεξεργαστείτε το πρόγραμμα")
                ToolTip1.SetToolTip(PictureBox3, "απεγκατάσταση")
                Form2.Text = "Δημιουργία προγράμματος"
                Form2.Label2.Text = "Συχνότητες"
                Form2.ListView1.Columns(1).Text = "Συχνότητα"
                Form2.Label1.Text = "Ονομασία προγράμματος"
                Form2.Label3.Text = "Αριθμός συχνοτήτων:"
                Form2.Button1.Text = "Αποθήκευση"
                Form2.Button2.Text = "Ακύρωση"

                Form3.Text = "Επεξεργασία συχνότητας"
                Form3.Label1.Text = "Συχνότητα(Hz)"
                Form3.Button1.Text = "Αποθήκευση"
                Form3.Button2.Text = "Ακύρωση"

                Form4.Label4.Text = "Προγράμμα"
                Form4.Label5.Text = "Περιλαμβάνεται στις ακόλουθες ενότητες προγραμματων:"
                Form4.TextBox1.Text = "Πρώτα διαγράψτε το πρόγραμμα από το εν λόγω σύνολο και δοκιμάστε ξανά"
                Form4.Button2.Text = "Ακύρωση"
                Form4.Text = "Διαγραφή προγράμματος"
                'Описание в программах 
                TextBox3.Text = "Αυτή η έκδοση του προγράμματος έχει σχεδιαστεί για να λειτουργεί με συσκευές Norvatro MF. Κατά τη λειτουργία, η συχνότητα που περιλαμβάνονται στο πρόγραμμα δημιουργούνται ταυτόχρονα υλοποιούνται multifrequency mode. Τα προγράμματα που περιλαμβάνονται στο συγκρότημα εκτελούνται διαδοχικά με μια παύση μεταξύ των προγραμμάτων σε 3 λεπτά."
        End Select
        '*************************************************************
        ComboBox1.SelectedIndex = 0
        ' In each language case ComboBox1 was just refilled, leaving SelectedIndex at -1, so
        ' setting it to 0 above raises its SelectedIndexChanged event; ComboBox2 is then set to
        ' its third item.
        ComboBox2.SelectedIndex = 2
        ' Clearing ListView1, TextBox1 and ListBox2 leaves no content from before the switch; they
        ' stay empty until other code refills them.
        ListView1.Items.Clear()
        TextBox1.Clear()
        ListBox2.Items.Clear()
        ' helpPage stays Nothing if language is outside 0-2.
        WebBrowser1.Navigate(helpPage)
    End Sub
    ''' <summary>
    ''' Copies the first five ListBox2 lines to the clipboard, one per line. The exception from a
    ''' list with fewer than five items is raised while the text is built, so it is swallowed with
    ''' the clipboard left unchanged.
    ''' </summary>
    Private Sub ContextMenuStrip1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ContextMenuStrip1.MouseClick
        Try
            My.Computer.Clipboard.SetText(ListBox2.Items(0).ToString + vbNewLine + ListBox2.Items(1).ToString + vbNewLine + ListBox2.Items(2).ToString + vbNewLine + ListBox2.Items(3).ToString + vbNewLine + ListBox2.Items(4).ToString)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Uses the clipboard itself as the accumulator: each ListView1 row is appended as column 0, a
    ''' space, column 1, " = " and column 3, skipping column 2, so a row ("1", "Cold", "4", "20")
    ''' gives "1 Cold = 20".
    ''' </summary>
    Private Sub ContextMenuStrip2_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ContextMenuStrip2.MouseClick
        'Формируем строку, которая берет из свойства ListView1.Items.(index).SubItems.(0).Text
        My.Computer.Clipboard.Clear()
        For i As Integer = 0 To ListView1.Items.Count - 1
            My.Computer.Clipboard.SetText(My.Computer.Clipboard.GetText + ListView1.Items(i).SubItems(0).Text + " " + ListView1.Items(i).SubItems(1).Text + " = " + ListView1.Items(i).SubItems(3).Text + vbNewLine)
        Next
        ' TextBox1's text and a blank line are placed before the accumulated rows, and a line
        ' break is added after them.
        My.Computer.Clipboard.SetText(TextBox1.Text + vbNewLine + vbNewLine + My.Computer.Clipboard.GetText + vbNewLine)

        ' The Label17 duration is appended with a caption in the current language; for a language
        ' outside 0-2 nothing is appended.
        Select Case language
            Case 0 'Русский
                My.Computer.Clipboard.SetText(My.Computer.Clipboard.GetText + "Длительность всего комплекса: " + Label17.Text)
            Case 1 'Англ
                My.Computer.Clipboard.SetText(My.Computer.Clipboard.GetText + "Whole complex duration: " + Label17.Text)
            Case 2 'Гречс
                My.Computer.Clipboard.SetText(My.Computer.Clipboard.GetText + "Συνολική διάρκεια ενότητας: " + Label17.Text)
        End Select
    End Sub
    ''' <summary>
    ''' Starts the reset from each root node; ClearRecursive colours only the child nodes it visits,
    ''' so the root nodes keep their current BackColor.
    ''' </summary>
    Private Sub ClearBackColor()
        For Each treeNode As TreeNode In TreeView1.Nodes
            ClearRecursive(treeNode)
        Next
    End Sub
    Private Sub ClearRecursive(ByVal treeNode As TreeNode)
        ' Depth-first: each child is set to white before its own subtree is walked, and the
        ' recursion ends at nodes with no children.
        For Each node As TreeNode In treeNode.Nodes
            node.BackColor = Color.White
            ClearRecursive(node)
        Next
    End Sub

End Class
