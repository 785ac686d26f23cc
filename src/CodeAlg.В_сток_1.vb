' Handles a click on "Окно_программы0В_сток_10" by filling the first free panel from "Панель стока
' 1" through "Панель стока 12". A panel counts as free when its Visible property reads "Нет". The
' free panel is made visible, and its title and browser are loaded from the current selection in
' "Таблица тонов" and the text of "Текст 1 звучания". When none of the twelve panels is free, the
' main window is disabled and "Окно сообщения стока" is shown instead. Every control is reached by
' its unique name through RunProj.GetObjFromUniqName, and its properties are read and written as
' strings.
Partial Module CodeAlg


    ''' <summary>
    ''' Each click fills at most one panel. For example, if panels 1 and 2 read "Да" and panel 3
    ''' reads "Нет", only panel 3 is filled and panels 4 to 12 are never examined.
    ''' </summary>
    Public Sub Окно_программы0В_сток_10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Окно_программы0В_сток_10.Click
        ' While the project is still initializing, the click is ignored. This exit comes before
        ' the event object is created, so Zavershit is not reached on this path.
        If (RunProj.isINITIALIZATED = true) then Exit sub

        ' This event object is opened with the name "Клик" and is closed by Zavershit once the
        ' chosen branch has run, whichever branch that is.
        Dim MySobyt as new PropertysSobyt(Окно_программы0В_сток_10.MyObj, e, Nothing, "Клик")
        ' Both sides are passed through UCase, so "нет", "Нет" and "НЕТ" all match. Any other
        ' Visible value, including "Да", marks the panel as occupied and moves the search on to
        ' the next panel.
        If returnBoolean(UCase(RunProj.GetObjFromUniqName("Окно программы.Панель стока 1").Props.Visible) = Ucase("Нет")) Then

        ' Setting Visible to "Да" marks this panel as taken, so the next click skips it. The title
        ' comes from whatever value is currently selected in "Таблица тонов".
        RunProj.GetObjFromUniqName("Окно программы.Панель стока 1").Props.Visible = "Да" : RunProj.GetObjFromUniqName("Окно программы.Название стока 1").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selecteditemsvalue

        ' The browser's document is replaced with the current text of "Текст 1 звучания", which
        ' gives the panel a snapshot taken at the time of the click.
        RunProj.GetObjFromUniqName("Окно программы.Браузер стока 1").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Текст 1 звучания").Props.Text


        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("Окно программы.Панель стока 2").Props.Visible) = Ucase("Нет")) Then

        ' Panel 2 is considered only when panel 1 is already visible. The slots are therefore
        ' filled strictly in numeric order.
        RunProj.GetObjFromUniqName("Окно программы.Панель стока 2").Props.Visible = "Да" : RunProj.GetObjFromUniqName("Окно программы.Название стока 2").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selecteditemsvalue

        RunProj.GetObjFromUniqName("Окно программы.Браузер стока 2").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Текст 1 звучания").Props.Text


        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("Окно программы.Панель стока 3").Props.Visible) = Ucase("Нет")) Then

        RunProj.GetObjFromUniqName("Окно программы.Панель стока 3").Props.Visible = "Да" : RunProj.GetObjFromUniqName("Окно программы.Название стока 3").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selecteditemsvalue

        RunProj.GetObjFromUniqName("Окно программы.Браузер стока 3").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Текст 1 звучания").Props.Text


        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("Окно программы.Панель стока 4").Props.Visible) = Ucase("Нет")) Then

        RunProj.GetObjFromUniqName("Окно программы.Панель стока 4").Props.Visible = "Да" : RunProj.GetObjFromUniqName("Окно программы.Название стока 4").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selecteditemsvalue

        RunProj.GetObjFromUniqName("Окно программы.Браузер стока 4").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Текст 1 звучания").Props.Text


        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("Окно программы.Панель стока 5").Props.Visible) = Ucase("Нет")) Then

        RunProj.GetObjFromUniqName("Окно программы.Панель стока 5").Props.Visible = "Да" : RunProj.GetObjFromUniqName("Окно программы.Название стока 5").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selecteditemsvalue

        RunProj.GetObjFromUniqName("Окно программы.Браузер стока 5").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Текст 1 звучания").Props.Text


        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("Окно программы.Панель стока 6").Props.Visible) = Ucase("Нет")) Then

        ' Each branch repeats the same three assignments and differs only in the panel number, so
        ' all twelve branches must be kept in step if one of them changes.
        RunProj.GetObjFromUniqName("Окно программы.Панель стока 6").Props.Visible = "Да" : RunProj.GetObjFromUniqName("Окно программы.Название стока 6").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selecteditemsvalue

        RunProj.GetObjFromUniqName("Окно программы.Браузер стока 6").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Текст 1 звучания").Props.Text


        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("Окно программы.Панель стока 7").Props.Visible) = Ucase("Нет")) Then

        RunProj.GetObjFromUniqName("Окно программы.Панель стока 7").Props.Visible = "Да" : RunProj.GetObjFromUniqName("Окно программы.Название стока 7").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selecteditemsvalue

        RunProj.GetObjFromUniqName("Окно программы.Браузер стока 7").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Текст 1 звучания").Props.Text


        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("Окно программы.Панель стока 8").Props.Visible) = Ucase("Нет")) Then

        RunProj.GetObjFromUniqName("Окно программы.Панель стока 8").Props.Visible = "Да" : RunProj.GetObjFromUniqName("Окно программы.Название стока 8").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selecteditemsvalue

        RunProj.GetObjFromUniqName("Окно программы.Браузер стока 8").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Текст 1 звучания").Props.Text


        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("Окно программы.Панель стока 9").Props.Visible) = Ucase("Нет")) Then

        RunProj.GetObjFromUniqName("Окно программы.Панель стока 9").Props.Visible = "Да" : RunProj.GetObjFromUniqName("Окно программы.Название стока 9").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selecteditemsvalue

        RunProj.GetObjFromUniqName("Окно программы.Браузер стока 9").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Текст 1 звучания").Props.Text


        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("Окно программы.Панель стока 10").Props.Visible) = Ucase("Нет")) Then

        RunProj.GetObjFromUniqName("Окно программы.Панель стока 10").Props.Visible = "Да" : RunProj.GetObjFromUniqName("Окно программы.Название стока 10").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selecteditemsvalue

        RunProj.GetObjFromUniqName("Окно программы.Браузер стока 10").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Текст 1 звучания").Props.Text


        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("Окно программы.Панель стока 11").Props.Visible) = Ucase("Нет")) Then

        RunProj.GetObjFromUniqName("Окно программы.Панель стока 11").Props.Visible = "Да" : RunProj.GetObjFromUniqName("Окно программы.Название стока 11").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selecteditemsvalue

        RunProj.GetObjFromUniqName("Окно программы.Браузер стока 11").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Текст 1 звучания").Props.Text


        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("Окно программы.Панель стока 12").Props.Visible) = Ucase("Нет")) Then

        ' Panel 12 is the last slot, and after it is taken every later click falls through to the
        ' Else branch.
        RunProj.GetObjFromUniqName("Окно программы.Панель стока 12").Props.Visible = "Да" : RunProj.GetObjFromUniqName("Окно программы.Название стока 12").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selecteditemsvalue

        RunProj.GetObjFromUniqName("Окно программы.Браузер стока 12").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Текст 1 звучания").Props.Text

        Else
        ' This branch runs only when all twelve panels are visible. The main window is disabled
        ' with the string "Нет", the same string the checks above use for hidden.
        RunProj.GetObjFromUniqName("Окно программы.Окно программы").Props.Enabled = "Нет"
        ' The message window is shown while the main window stays disabled. Nothing in this
        ' handler enables the main window again.
        RunProj.GetObjFromUniqName("Окно сообщения стока.Окно сообщения стока").Props.Show
        End If
        
        ' The event object is closed after whichever branch ran, including the case where every
        ' panel was full.
        MySobyt.Zavershit
        
    End Sub

End Module
