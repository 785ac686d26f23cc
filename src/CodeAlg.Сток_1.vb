' Event handlers for controls of "Окно программы" copy the state of "Панель стока 1", "Название
' стока 1" and "Браузер стока 1" into cells (0, 0), (1, 0) and (2, 0) of "Таблица состояния
' стока". Each handler returns at once while peremens.RunProj.isINITIALIZATED is set. Otherwise it
' builds a PropertysSobyt for the sending object before changing any property, and calls Zavershit
' on it only after its changes, so every change falls between those two calls. Objects are looked
' up by unique name on every call, and yes/no states are written as the strings "Да" and "Нет".
Partial Module CodeAlg

    '                                                ИСХОДНЫЙ КОД
    Sub Окно_программы0Панель_стока_10_Visiblechanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Окно_программы0Панель_стока_10.VisibleChanged
        ' The flag check comes before PropertysSobyt is built, so while the flag is set no event
        ' record is made and Zavershit is not called.
        If peremens.RunProj.isINITIALIZATED Then : Return : End If
        '~~~~~~~~~Соохраняем обьект свойства~~~~~~~~~
        Dim eventt As New PropertysSobyt(Окно_программы0Панель_стока_10.MyObj, e, , "Изменилась видимость")
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        If peremens.returnBoolean(UCase(peremens.RunProj.GetObjFromUniqName("Окно программы.Панель стока 1").Props.Visible) = UCase("Да")) Then
            ' Both sides of the Visible comparison are upper-cased, so "да" and "Да" both count as
            ' visible. Any other value, an empty one included, takes the Else branch and writes
            ' "Нет".
            peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 0) = "Да"
            ' "Окно распечатки.Рисунок1" is given the same Да/Нет state as the panel.
            peremens.RunProj.GetObjFromUniqName("Окно распечатки.Рисунок1").Props.Visible = "Да"
        Else
            peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 0) = "Нет"
            peremens.RunProj.GetObjFromUniqName("Окно распечатки.Рисунок1").Props.Visible = "Нет"
        End If
        '~~~~~~~~~~~~~~~~~~~~~Обрабатываем команды~~~~~~~~~~~~~~~~~~~~~~~
        eventt.Zavershit()
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
    End Sub
    ''' <summary>
    ''' Copies the current text of "Название стока 1" into cell (1, 0) on each change, so an emptied
    ''' name leaves an empty cell.
    ''' </summary>
    Sub Окно_программы0Название_стока_10_Textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Окно_программы0Название_стока_10.TextChanged
        If peremens.RunProj.isINITIALIZATED Then : Return : End If
        '~~~~~~~~~Соохраняем обьект свойства~~~~~~~~~
        Dim eventt As New PropertysSobyt(Окно_программы0Название_стока_10.MyObj, e, , "Изменение текста")
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(1, 0) = peremens.RunProj.GetObjFromUniqName("Окно программы.Название стока 1").Props.Text
        '~~~~~~~~~~~~~~~~~~~~~Обрабатываем команды~~~~~~~~~~~~~~~~~~~~~~~
        eventt.Zavershit()
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
    End Sub
    ''' <summary>
    ''' After every completed navigation, cell (2, 0) receives the browser's Documenttext, replacing
    ''' the previous value.
    ''' </summary>
    Sub Окно_программы0Браузер_стока_10_Navigated(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles Окно_программы0Браузер_стока_10.Navigated
        If peremens.RunProj.isINITIALIZATED Then : Return : End If
        '~~~~~~~~~Соохраняем обьект свойства~~~~~~~~~
        Dim eventt As New PropertysSobyt(Окно_программы0Браузер_стока_10.MyObj, e, , "Перешел по ссылке")
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(2, 0) = peremens.RunProj.GetObjFromUniqName("Окно программы.Браузер стока 1").Props.Documenttext
        '~~~~~~~~~~~~~~~~~~~~~Обрабатываем команды~~~~~~~~~~~~~~~~~~~~~~~
        eventt.Zavershit()
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
    End Sub
    ''' <summary>
    ''' Hides the panel and clears the name field, setting the same two properties that the first
    ''' two handlers read.
    ''' </summary>
    Sub Окно_программы0Закрыть_сток_10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Окно_программы0Закрыть_сток_10.Click
        If peremens.RunProj.isINITIALIZATED Then : Return : End If
        '~~~~~~~~~Соохраняем обьект свойства~~~~~~~~~
        Dim eventt As New PropertysSobyt(Окно_программы0Закрыть_сток_10.MyObj, e, , "Клик")
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        peremens.RunProj.GetObjFromUniqName("Окно программы.Панель стока 1").Props.Visible = "Нет"
        peremens.RunProj.GetObjFromUniqName("Окно программы.Название стока 1").Props.Text = ""
        '~~~~~~~~~~~~~~~~~~~~~Обрабатываем команды~~~~~~~~~~~~~~~~~~~~~~~
        eventt.Zavershit()
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
    End Sub

End Module
