' Handles a menu click by reloading the string-state table from "data\clear" and copying its
' contents onto twelve numbered panels of the main window. It first sets the window caption and
' the print title. Then it copies three cells per panel from the table: one into the panel's
' visibility, one into its name label and one into the document text of its browser control. Every
' control, and the table itself, is looked up by its unique dotted name through RunProj on each
' access, so nothing is held between lines. The work sits between a PropertysSobyt object created
' at the start and its Zavershit call at the end.
Imports peremens

Partial Module CodeAlg

    ''' <summary>
    ''' The table is the only source for every panel value below, so Opentable has to run before any
    ''' of the thirty-six copies that follow it.
    ''' </summary>
    Public Sub Окно_программы0Меню_программы_GC_Новые_аккорды0_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Окно_программы0Меню_программы_GC_Новые_аккорды0.Click


        ' While RunProj reports isINITIALIZATED as true, the handler returns before loading the
        ' table or touching any control. This exit comes before props is created, so Zavershit is
        ' not reached on that path.
        If RunProj.isINITIALIZATED Then Exit Sub

        ' Built from the menu item's MyObj, the click arguments and the event name "Клик". It
        ' stays open across all the assignments below and is closed only by the Zavershit call at
        ' the end.
        Dim props As New PropertysSobyt(Окно_программы0Меню_программы_GC_Новые_аккорды0.MyObj, e, Nothing, "Клик")

        '*- ОТКРЫЬИЕ ФАЙЛА ТАБЛИЦЫ или с СОХРАНЁННЫМ картрединжем
        RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Opentable("data\clear")

        '*- Установка имя Программы
        RunProj.GetObjFromUniqName("Окно программы.Окно программы").Props.Text = " Guitar Chords Library"

        '*- Установка имя Распечатка
        RunProj.GetObjFromUniqName("Окно распечатки.Текст названия печати").Props.Text = "Аккорды"

        '*- Установка Солянок строки (видимые невидимые)
        RunProj.GetObjFromUniqName("Окно программы.Панель стока 1").Props.Visible = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 0)
        ' Visibility comes from the cells whose first index is 0, with the second index equal to
        ' the panel number minus one. So panel 1 reads (0, 0), panel 2 reads (0, 1) and panel 12
        ' reads (0, 11).
        RunProj.GetObjFromUniqName("Окно программы.Панель стока 2").Props.Visible = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 1)
        RunProj.GetObjFromUniqName("Окно программы.Панель стока 3").Props.Visible = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 2)
        RunProj.GetObjFromUniqName("Окно программы.Панель стока 4").Props.Visible = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 3)
        RunProj.GetObjFromUniqName("Окно программы.Панель стока 5").Props.Visible = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 4)
        RunProj.GetObjFromUniqName("Окно программы.Панель стока 6").Props.Visible = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 5)
        RunProj.GetObjFromUniqName("Окно программы.Панель стока 7").Props.Visible = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 6)
        RunProj.GetObjFromUniqName("Окно программы.Панель стока 8").Props.Visible = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 7)
        RunProj.GetObjFromUniqName("Окно программы.Панель стока 9").Props.Visible = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 8)
        RunProj.GetObjFromUniqName("Окно программы.Панель стока 10").Props.Visible = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 9)
        RunProj.GetObjFromUniqName("Окно программы.Панель стока 11").Props.Visible = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 10)
        ' Panel 12 is the last one mapped. The mapping is written out line by line rather than
        ' looped, so covering another panel takes a new line here and in each of the two blocks
        ' below.
        RunProj.GetObjFromUniqName("Окно программы.Панель стока 12").Props.Visible = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 11)

        '*- Установка названий "F" (Имена строк)
        RunProj.GetObjFromUniqName("Окно программы.Название стока 1").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(1, 0)
        ' Names use first index 1 with the same offset of panel number minus one. For example,
        ' label 7 gets the text stored at (1, 6).
        RunProj.GetObjFromUniqName("Окно программы.Название стока 2").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(1, 1)
        RunProj.GetObjFromUniqName("Окно программы.Название стока 3").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(1, 2)
        RunProj.GetObjFromUniqName("Окно программы.Название стока 4").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(1, 3)
        RunProj.GetObjFromUniqName("Окно программы.Название стока 5").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(1, 4)
        RunProj.GetObjFromUniqName("Окно программы.Название стока 6").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(1, 5)
        RunProj.GetObjFromUniqName("Окно программы.Название стока 7").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(1, 6)
        RunProj.GetObjFromUniqName("Окно программы.Название стока 8").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(1, 7)
        RunProj.GetObjFromUniqName("Окно программы.Название стока 9").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(1, 8)
        RunProj.GetObjFromUniqName("Окно программы.Название стока 10").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(1, 9)
        RunProj.GetObjFromUniqName("Окно программы.Название стока 11").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(1, 10)
        RunProj.GetObjFromUniqName("Окно программы.Название стока 12").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(1, 11)



        '*- Добавление обраобтки кликов мыши к строкам
        RunProj.GetObjFromUniqName("Окно программы.Браузер стока 1").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(2, 0)
        ' Browsers use first index 2, so browser 3 receives the text stored at (2, 2). Together
        ' with the blocks above, each panel number n draws on the three cells (0, n-1), (1, n-1)
        ' and (2, n-1).
        RunProj.GetObjFromUniqName("Окно программы.Браузер стока 2").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(2, 1)
        RunProj.GetObjFromUniqName("Окно программы.Браузер стока 3").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(2, 2)
        RunProj.GetObjFromUniqName("Окно программы.Браузер стока 4").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(2, 3)
        RunProj.GetObjFromUniqName("Окно программы.Браузер стока 5").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(2, 4)
        RunProj.GetObjFromUniqName("Окно программы.Браузер стока 6").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(2, 5)
        RunProj.GetObjFromUniqName("Окно программы.Браузер стока 7").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(2, 6)
        RunProj.GetObjFromUniqName("Окно программы.Браузер стока 8").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(2, 7)
        RunProj.GetObjFromUniqName("Окно программы.Браузер стока 9").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(2, 8)
        RunProj.GetObjFromUniqName("Окно программы.Браузер стока 10").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(2, 9)
        RunProj.GetObjFromUniqName("Окно программы.Браузер стока 11").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(2, 10)
        ' All three blocks read the same table object. Any change to the table's layout must
        ' therefore be matched in the visibility, name and browser blocks alike, or the panels
        ' will show mismatched cells.
        RunProj.GetObjFromUniqName("Окно программы.Браузер стока 12").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(2, 11)


        ' Runs only after every copy above has finished. An exception raised by any lookup or
        ' assignment earlier in the handler leaves this call unreached, because nothing wraps the
        ' body in Try/Finally.
        props.Zavershit()

    End Sub

End Module
