Public Class ОкнаТест
    Public Sub New()
        ГлавноеОкно()
        НовыйСток()
    End Sub

    Private Function Форма(ByVal имя As String) As runF
        Return DirectCast(Э(имя & "." & имя), runF)
    End Function

    ' The eye picture opens the print window with a picture and caption of each stock slot.
    <Fact>
    Public Sub ГлазкиПоказываютОкноРаспечатки()
        Щёлкнуть("Окно программы.В сток 1")
        Вызвать(Э("Окно программы.Глазки"), "OnClick", EventArgs.Empty)
        Assert.True(UI(Function() Форма("Окно распечатки").Visible))
        Assert.Equal("A", Текст("Окно распечатки.Надпись печати 1"))
        Assert.True(UI(Function() Э("Окно распечатки.Рисунок1").Props.Image IsNot Nothing AndAlso Э("Окно распечатки.Рисунок1").Props.Visible = "Да"))
        Assert.Equal("Нет", UI(Function() CStr(Э("Окно распечатки.Рисунок2").Props.Visible)))
        UI(Sub() Форма("Окно распечатки").Close())
    End Sub

    ' Preview and page settings show their dialogs; Print gives a PDF of the print panel.
    <Fact>
    Public Sub ПечатьДаётPdf()
        Щёлкнуть("Окно программы.В сток 1")
        Щёлкнуть("Окно программы.Меню программы GC Печать")
        ' The preview is closed only once it has drawn its page, as the user sees it.
        Dim документ As runPrD = Э("Окно распечатки.Окно печати")
        Dim нарисована As Boolean = False
        Dim отметить As Drawing.Printing.PrintPageEventHandler = Sub() нарисована = True
        UI(Sub() AddHandler документ.PrintPage, отметить)
        UIПозже(Sub() Щёлкнуть("Окно распечатки.Меню печати Предварительный просмотр"))
        Assert.True(Ждать(Function() нарисована))
        ОтветитьДиалогу(Sub(f) f.Close())
        UI(Sub() RemoveHandler документ.PrintPage, отметить)
        UIПозже(Sub() Щёлкнуть("Окно распечатки.Меню печати Настройки печати"))
        ОтветитьДиалогу(Sub(f) f.DialogResult = DialogResult.Cancel)
        Dim папка As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim было As Integer = If(IO.Directory.Exists(папка), IO.Directory.GetFiles(папка, "*.pdf").Length, 0)
        Щёлкнуть("Окно распечатки.Меню печати Печать")
        Assert.True(Ждать(Function() IO.Directory.Exists(папка) AndAlso IO.Directory.GetFiles(папка, "*.pdf").Length > было, 60))
        UI(Sub() Форма("Окно распечатки").Close())
    End Sub

    ' The help window's two topics switch the picture and the colours.
    <Fact>
    Public Sub СправкаПереключаетТемы()
        Щёлкнуть("Окно программы.Меню программы GC Помощь")
        Assert.True(UI(Function() Форма("Окно справки").Visible))
        Вызвать(Э("Окно справки.Как пользоваться программой"), "OnClick", EventArgs.Empty)
        Assert.True(UI(Function() Э("Окно справки.изображение как пользоваться").Props.Visible = "Да" AndAlso Э("Окно справки.Как пользоваться программой").ForeColor = Drawing.Color.Blue AndAlso Э("Окно справки.Как читать аккорды").ForeColor = Drawing.Color.Black))
        Вызвать(Э("Окно справки.Как читать аккорды"), "OnClick", EventArgs.Empty)
        Assert.True(UI(Function() Э("Окно справки.изображение как пользоваться").Props.Visible = "Нет" AndAlso Э("Окно справки.Как читать аккорды").ForeColor = Drawing.Color.Blue))
        UI(Sub() Форма("Окно справки").Close())
    End Sub

    ' The about window's link opens in the desktop's browser.
    <Fact>
    Public Sub СсылкаОткрываетсяВБраузере()
        Dim журнал As String = Environment.GetEnvironmentVariable("BROWSER_LOG")
        IO.File.Delete(журнал)
        Щёлкнуть("Окно программы.Меню программы GC О программе")
        Assert.True(UI(Function() Форма("Окно о программе").Visible))
        Dim ссылка As LinkLabel = Э("Окно о программе.Ссылка1")
        Вызвать(ссылка, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(UI(Function() ссылка.Links(0))))
        Dim конец As DateTime = DateTime.Now.AddSeconds(20)
        While DateTime.Now < конец AndAlso Not IO.File.Exists(журнал)
            Threading.Thread.Sleep(100)
        End While
        Assert.Equal(UI(Function() ссылка.Text), IO.File.ReadAllText(журнал).Trim())
        UI(Sub() Форма("Окно о программе").Close())
    End Sub

    ' English switches the texts of every window and is remembered; at start it is applied again.
    <Fact>
    Public Sub АнглийскийЗапоминается()
        Щёлкнуть("Окно программы.Меню Английский язык")
        Assert.Equal("Open", Текст("Окно программы.Меню программы GC Открыть"))
        Assert.Equal("Save", Текст("Окно сохранения аккордов.Кнопка сохранения"))
        Assert.Equal("Stock panel is filled!", Текст("Окно сообщения стока.Надпись сообщения стока"))
        Assert.Equal(Текст("Окно справки.Надпись помощи английская"), Текст("Окно справки.Текст справки"))
        Assert.Equal("data\pictures\pic27.png", UI(Function() CStr(Э("Окно программы.Меню Английский язык").Props.Image)))
        Assert.Equal("Никакой", UI(Function() CStr(Э("Окно программы.Меню Русский язык").Props.Image)))
        Assert.Equal("en", Файл("data/lan"))
        ' A new start lays the Russian texts out again; Created of the stock-full window applies the remembered language.
        UI(Sub() Э("Окно программы.Меню программы GC Открыть").Props.Text = "Открыть аккорды")
        UI(Sub() Форма("Окно сообщения стока").RaiseCreated())
        Assert.Equal("Open", Текст("Окно программы.Меню программы GC Открыть"))
        Щёлкнуть("Окно программы.Меню Русский язык")
        Assert.Equal("Открыть аккорды", Текст("Окно программы.Меню программы GC Открыть"))
        Assert.Equal("ru", Файл("data/lan"))
    End Sub

    ' A secondary window hides on closing and can be shown again.
    <Fact>
    Public Sub ВторостепенноеОкноСкрываетсяИПоказываетсяСнова()
        Щёлкнуть("Окно программы.Меню программы GC Сохранить")
        UI(Sub() Форма("Окно сохранения аккордов").Close())
        Assert.False(UI(Function() Форма("Окно сохранения аккордов").Visible OrElse Форма("Окно сохранения аккордов").IsDisposed))
        Щёлкнуть("Окно программы.Меню программы GC Сохранить")
        Assert.True(UI(Function() Форма("Окно сохранения аккордов").Visible))
        UI(Sub() Форма("Окно сохранения аккордов").Close())
    End Sub
End Class
