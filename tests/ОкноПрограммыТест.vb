Public Class ОкноПрограммыТест
    Public Sub New()
        ГлавноеОкно()
    End Sub

    ' Created loads key A, the selected chord's pages, centres menu and table, sizes the panels.
    <Fact>
    Public Sub ОткрытиеЗагружаетТональностьA()
        Dim окно As runF = Э("Окно программы.Окно программы")
        UI(Sub() окно.RaiseCreated())
        Assert.Equal(Файл("data/base/A/000"), UI(Function() CStr(Э("Окно программы.Таблица тонов").Props.Rows)))
        Assert.Equal(Файл("data/base/A/00"), Страница("Окно программы.Браузер названия аккорда"))
        For n As Integer = 1 To 3
            Assert.Equal(Файл("data/base/A/00" & n), Страница("Окно программы.Браузер " & n & " звучания"))
        Next
        UI(Sub()
               Dim меню As Control = Э("Окно программы.Меню аккордов"), таблица As Control = Э("Окно программы.Таблица тонов")
               Assert.Equal((меню.Parent.Width - меню.Width) \ 2, меню.Left)
               Assert.Equal((таблица.Parent.Width - таблица.Width) \ 2, таблица.Left)
               Assert.Equal(CInt(окно.Width / 3), Э("Окно программы.Панель 1 звучания").Width)
               Assert.Equal(CInt(окно.Width / 3), Э("Окно программы.Панель 3 звучания").Width)
           End Sub)
    End Sub

    ' A resize keeps voicing panels 1 and 3 a third of the width.
    <Fact>
    Public Sub РазмерПанелейСледуетЗаОкном()
        UI(Sub() Э("Окно программы.Окно программы").Props.Width = 1200)
        Assert.Equal(400, UI(Function() Э("Окно программы.Панель 1 звучания").Width))
        Assert.Equal(400, UI(Function() Э("Окно программы.Панель 3 звучания").Width))
        UI(Sub() Э("Окно программы.Окно программы").Props.Width = 1000)
    End Sub

    ' Each key item loads its folder's table, and the folder memory and address follow.
    <Fact>
    Public Sub ТональностьЗагружаетСвоюТаблицу()
        Dim папка As String = "B(A_diez)"
        Щёлкнуть("Окно программы.Меню аккордов Пункт2")
        Assert.Equal(Файл("data/base/" & папка & "/000"), UI(Function() CStr(Э("Окно программы.Таблица тонов").Props.Rows)))
        Assert.Equal("data\base\" & папка & "\", UI(Function() CStr(Э("Окно программы.Память каталога").Props.Value)))
        Assert.Equal("data\base\" & папка & "\00", Текст("Окно программы.Адрес ячейки"))
        Щёлкнуть("Окно программы.Меню аккордов Пункт1")
    End Sub

    ' A chord cell loads its name page and three fingerings; a cell with no files gives empty pages.
    <Fact>
    Public Sub АккордЗагружаетСтраницы()
        Щёлкнуть("Окно программы.Меню аккордов Пункт3")
        ЩёлкнутьЯчейку(0, 1)
        Assert.Equal("data\base\C\01", Текст("Окно программы.Адрес ячейки"))
        Assert.Equal(Файл("data/base/C/01"), Страница("Окно программы.Браузер названия аккорда"))
        Assert.Equal(Файл("data/base/C/013"), Страница("Окно программы.Браузер 3 звучания"))
        ЩёлкнутьЯчейку(1, 0)
        Assert.Equal("data\base\C\10", Текст("Окно программы.Адрес ячейки"))
        Assert.Equal("", Страница("Окно программы.Браузер названия аккорда"))
        Assert.Equal("", Страница("Окно программы.Браузер 1 звучания"))
        Щёлкнуть("Окно программы.Меню аккордов Пункт1")
    End Sub

    ' A text box refuses only what it is set to refuse; refused characters do not appear.
    <Fact>
    Public Sub ИмяНабораНеПринимаетЗнаковНедопустимыхВИмениФайла()
        Напечатать("Окно сохранения аккордов.Текст названия аккордов", "a?b/c")
        Напечатать("Окно распечатки.Текст названия печати", "a?b/c")
        Assert.Equal("abc", Текст("Окно сохранения аккордов.Текст названия аккордов"))
        Assert.Equal("a?b/c", Текст("Окно распечатки.Текст названия печати"))
    End Sub

    ' The last link is remembered; a link that asks for a new window opens in the same browser.
    <Fact>
    Public Sub СсылкаНовогоОкнаОткрываетсяВТомЖеБраузере()
        Dim браузер As runW = Э("Окно программы.Браузер 2 звучания")
        Dim адрес As String = New Uri(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data/base/E/021")).AbsoluteUri
        UI(Sub() браузер.PokazatStatus(адрес))
        UI(Sub() браузер.PokazatStatus(""))
        Assert.Equal(адрес, UI(Function() браузер.lastLink))
        Dim e As New ComponentModel.CancelEventArgs()
        Вызвать(браузер, "OnNewWindow", e)
        Assert.True(e.Cancel)
        Assert.Equal(Файл("data/base/E/021"), Страница("Окно программы.Браузер 2 звучания"))
    End Sub
End Class
