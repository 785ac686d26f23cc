''' <summary>
''' Tests of the twelve stock slots on the main window and the state table that mirrors them, driven
''' through the shared UI-thread helpers. Each test gets a fresh instance, so the constructor sees
''' to it that every test starts with the main window shown, the stock emptied by "New chords" and
''' key item 1 (folder A) loaded. Видна and Состояние read Props on the UI thread as strings:
''' visibility comes as "Да" or "Нет". A state table cell (row, column) describes slot column + 1:
''' row 0 holds its visibility, row 1 its title and row 2 its page text.
''' </summary>
Public Class СтокТест
    Public Sub New()
        ГлавноеОкно()
        НовыйСток()
        Щёлкнуть("Окно программы.Меню аккордов Пункт1")
    End Sub

    Private Function Видна(ByVal имя As String) As String
        Return UI(Function() CStr(Э(имя).Props.Visible))
    End Function

    Private Function Состояние(ByVal строка As Integer, ByVal столбец As Integer) As String
        Return UI(Function() CStr(Э("Окно программы.Таблица состояния стока").Props.Itemvalue(строка, столбец)))
    End Function

    ' A fingering goes into the first hidden slot, titled with the chord; the state table follows.
    <Fact>
    Public Sub ЗвучаниеИдётВПервуюСвободнуюЯчейку()
        ЩёлкнутьЯчейку(0, 2)
        Щёлкнуть("Окно программы.В сток 1")
        Щёлкнуть("Окно программы.В сток 3")
        ' The first click fills slot 1 and the second fills slot 2, so slot 3 stays hidden.
        Assert.Equal("Да", Видна("Окно программы.Панель стока 2"))
        Assert.Equal("Нет", Видна("Окно программы.Панель стока 3"))
        Assert.Equal("A7", Текст("Окно программы.Название стока 2"))
        ' The page address is the folder, the row digit, the column digit and the fingering
        ' number: cell (0, 2) with "В сток 3" gives A/023.
        Assert.Equal(Файл("data/base/A/023"), Страница("Окно программы.Браузер стока 2"))
        Assert.Equal("Да", Состояние(0, 1))
        Assert.Equal("A7", Состояние(1, 1))
        ' Row 2 holds the page's text, not its path.
        Assert.Equal(Файл("data/base/A/023"), Состояние(2, 1))
    End Sub

    ' With all twelve slots full the main window is disabled and the stock-full window shows; OK undoes both.
    <Fact>
    Public Sub ТринадцатыйАккордПоказываетОкноПолногоСтока()
        ' The constructor emptied the stock, so these twelve clicks fill slots 1 to 12. The next
        ' click finds no hidden slot.
        For i As Integer = 1 To 12
            Щёлкнуть("Окно программы.В сток 2")
        Next
        Assert.Equal("Да", Видна("Окно программы.Панель стока 12"))
        Щёлкнуть("Окно программы.В сток 2")
        Dim сообщение As Form = Э("Окно сообщения стока.Окно сообщения стока"), главное As Form = Э("Окно программы.Окно программы")
        Assert.True(UI(Function() сообщение.Visible AndAlso Not главное.Enabled))
        Щёлкнуть("Окно сообщения стока.Кнопка ОК")
        Assert.True(UI(Function() Not сообщение.Visible AndAlso главное.Enabled))
        ' OK hides the message window but does not dispose it, so it can be shown again when the
        ' stock fills.
        Assert.False(UI(Function() сообщение.IsDisposed))
    End Sub

    ' Closing a slot hides it and empties its title; the state table and the print picture follow.
    <Fact>
    Public Sub ЗакрытиеЯчейки()
        Щёлкнуть("Окно программы.В сток 1")
        Щёлкнуть("Окно программы.Меню программы GC Печать")
        ' The print window shows one picture per filled slot, so picture 1 follows slot 1.
        Assert.Equal("Да", Видна("Окно распечатки.Рисунок1"))
        Щёлкнуть("Окно программы.Закрыть сток 1")
        Assert.Equal("Нет", Видна("Окно программы.Панель стока 1"))
        Assert.Equal("", Текст("Окно программы.Название стока 1"))
        ' Closing slot 1 resets column 0 to the state of an empty slot.
        Assert.Equal("Нет", Состояние(0, 0))
        Assert.Equal("", Состояние(1, 0))
        Assert.Equal("Нет", Видна("Окно распечатки.Рисунок1"))
        ' Closing the print window lets later tests start with it hidden.
        UI(Sub() Э("Окно распечатки.Окно распечатки").Close())
    End Sub

    ' "New chords" hides every slot and sets the titles.
    <Fact>
    Public Sub НовыйНаборОчищаетСток()
        Щёлкнуть("Окно программы.В сток 1")
        НовыйСток()
        For n As Integer = 1 To 12
            Assert.Equal("Нет", Видна("Окно программы.Панель стока " & n))
        Next
        ' With no set name, the main title has only its leading-space text, and the print name
        ' goes back to its default.
        Assert.Equal(" Guitar Chords Library", Текст("Окно программы.Окно программы"))
        Assert.Equal("Аккорды", Текст("Окно распечатки.Текст названия печати"))
    End Sub

    ' The save window writes the stock to folder\name.gcl, and Open restores it.
    <Fact>
    Public Sub СохранённыйСтокОткрываетсяСнова()
        ' A GUID folder ("N" format: 32 hex digits without hyphens) keeps each run from finding
        ' files left by an earlier run.
        Dim папка As String = IO.Path.Combine(IO.Path.GetTempPath(), "gcl-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(папка)
        ЩёлкнутьЯчейку(0, 1)
        Щёлкнуть("Окно программы.В сток 2")
        Щёлкнуть("Окно программы.Меню программы GC Сохранить")
        Assert.True(UI(Function() DirectCast(Э("Окно сохранения аккордов.Окно сохранения аккордов"), Form).Visible))
        ' A folder remembered by an earlier run, read as at start: Cancel in the folder dialog keeps it.
        IO.File.WriteAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data/path"), IO.Path.GetTempPath())
        ' Raising Created makes the save window read data/path again, as it does at start.
        UI(Sub() Э("Окно сохранения аккордов.Окно сохранения аккордов").RaiseCreated())
        Dim прежний As String = Текст("Окно сохранения аккордов.Текст папки сохранения")
        ' The folder dialog is modal, so the click is only queued. Invoke would block until the
        ' dialog closed, and ОтветитьДиалогу could never reach it.
        UIПозже(Sub() Щёлкнуть("Окно сохранения аккордов.Кнопка выбора папки сохранения"))
        ОтветитьДиалогу(Sub(f) f.DialogResult = DialogResult.Cancel)
        Assert.Equal(прежний, Текст("Окно сохранения аккордов.Текст папки сохранения"))
        UIПозже(Sub() Щёлкнуть("Окно сохранения аккордов.Кнопка выбора папки сохранения"))
        ОтветитьДиалогу(Sub(f)
                            Э("Окно сохранения аккордов.Окно папок").Dialog.SelectedPath = папка
                            ' SelectedPath is set before DialogResult closes the dialog, so the
                            ' handler reads the chosen folder.
                            f.DialogResult = DialogResult.OK
                        End Sub)
        Напечатать("Окно сохранения аккордов.Текст названия аккордов", "Мо:и")
        ' The name box refuses ":", so typing "Мо:и" leaves "Мои", and the path box shows
        ' folder\Мои.gcl.
        Dim путь As String = папка & "\Мои.gcl"
        Assert.Equal(путь, Текст("Окно сохранения аккордов.Текст папки сохранения"))
        Щёлкнуть("Окно сохранения аккордов.Кнопка сохранения")
        Assert.False(UI(Function() DirectCast(Э("Окно сохранения аккордов.Окно сохранения аккордов"), Form).Visible))
        ' Saving also remembers the chosen folder in data/path.
        Assert.Equal(папка, Файл("data/path"))
        Dim сохранено As String = UI(Function() CStr(Э("Окно программы.Таблица состояния стока").Props.Rows))
        ' The .gcl file is the state table's Rows text unchanged: one line per row, with cells
        ' separated by tabs.
        Assert.Equal(сохранено, IO.File.ReadAllText(IO.Path.Combine(папка, "Мои.gcl")))

        НовыйСток()
        UIПозже(Sub() Щёлкнуть("Окно программы.Меню программы GC Открыть"))
        ОтветитьДиалогу(Sub(f)
                            ' The open dialog starts in the folder remembered by the save.
                            Assert.Equal(папка, Э("Окно программы.Окно открытия аккордов").Dialog.InitialDirectory)
                            ВыбратьФайл(f, IO.Path.Combine(папка, "Мои.gcl"))
                        End Sub)
        ' The stock was emptied before opening, so the saved fingering fills slot 1: cell (0, 1)
        ' with "В сток 2" is Am at A/012.
        Assert.Equal("Да", Видна("Окно программы.Панель стока 1"))
        Assert.Equal("Am", Текст("Окно программы.Название стока 1"))
        Assert.Equal(Файл("data/base/A/012"), Страница("Окно программы.Браузер стока 1"))
        ' An opened set adds " - " and its name to the title.
        Assert.Equal(" Guitar Chords Library - Мои", Текст("Окно программы.Окно программы"))
        Assert.Equal("Мои", Текст("Окно распечатки.Текст названия печати"))
        Assert.Equal(сохранено, UI(Function() CStr(Э("Окно программы.Таблица состояния стока").Props.Rows)))
    End Sub

    ' Cancel in the open dialog changes nothing.
    <Fact>
    Public Sub ОтменаОткрытияНичегоНеМеняет()
        Щёлкнуть("Окно программы.В сток 1")
        Dim было As String = UI(Function() CStr(Э("Окно программы.Таблица состояния стока").Props.Rows))
        UIПозже(Sub() Щёлкнуть("Окно программы.Меню программы GC Открыть"))
        ОтветитьДиалогу(Sub(f) f.DialogResult = DialogResult.Cancel)
        ' Cancel leaves the state table and the filled slot exactly as they were.
        Assert.Equal(было, UI(Function() CStr(Э("Окно программы.Таблица состояния стока").Props.Rows)))
        Assert.Equal("Да", Видна("Окно программы.Панель стока 1"))
    End Sub
End Class
