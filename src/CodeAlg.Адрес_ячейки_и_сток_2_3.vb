' Event handlers that keep a set of named program objects in step. Changing the cell-address text
' loads one main file and three numbered files into text fields and browsers. Each of stock panels
' 2 and 3 copies its visibility, name and browser document into a shared status table, and its
' visibility into a print-window picture. Every handler returns at once while isINITIALIZATED is
' true, and otherwise does its work between creating a PropertysSobyt and calling Zavershit on it.
' Every handler looks up each target through GetObjFromUniqName by its full unique name, so these
' strings must match the objects' names exactly.
Partial Friend Module CodeAlg

    Public Sub Окно_программы0Адрес_ячейки0_Textchanged(ByVal sender As Object, ByVal e As EventArgs) Handles Окно_программы0Адрес_ячейки0.TextChanged
        ' Handlers do nothing while isINITIALIZATED is true, so the state changes made during
        ' setup do not reach the table, the files or the browsers.
        If peremens.RunProj.isINITIALIZATED Then Return
        Dim sobyt As PropertysSobyt = New PropertysSobyt(Окно_программы0Адрес_ячейки0.MyObj, e, Nothing, "Изменение текста")
        ' Opens the file named exactly by the address text in mode "по умолчанию" and stores its
        ' content in "Текст Названия аккорда". The browser on the next line reads that field, so
        ' this assignment must come first.
        peremens.RunProj.GetObjFromUniqName("Окно программы.Текст Названия аккорда").Props.Text = peremens.RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Openfile(peremens.RunProj.GetObjFromUniqName("Окно программы.Адрес ячейки").Props.Text, "по умолчанию")
        peremens.RunProj.GetObjFromUniqName("Окно программы.Браузер названия аккорда").Props.Documenttext = peremens.RunProj.GetObjFromUniqName("Окно программы.Текст Названия аккорда").Props.Text
        ' Each of the three numbered files uses the address text with a digit appended directly
        ' and no separator: an address of "abc" gives "abc1", "abc2" and "abc3".
        peremens.RunProj.GetObjFromUniqName("Окно программы.Текст 1 звучания").Props.Text = peremens.RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Openfile(peremens.RunProj.GetObjFromUniqName("Окно программы.Адрес ячейки").Props.Text & 1, "по умолчанию")
        peremens.RunProj.GetObjFromUniqName("Окно программы.Текст 2 звучания").Props.Text = peremens.RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Openfile(peremens.RunProj.GetObjFromUniqName("Окно программы.Адрес ячейки").Props.Text & 2, "по умолчанию")
        peremens.RunProj.GetObjFromUniqName("Окно программы.Текст 3 звучания").Props.Text = peremens.RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Openfile(peremens.RunProj.GetObjFromUniqName("Окно программы.Адрес ячейки").Props.Text & 3, "по умолчанию")
        ' Each browser copies the text of its same-numbered field instead of calling Openfile
        ' again, so each file is read only once per address change.
        peremens.RunProj.GetObjFromUniqName("Окно программы.Браузер 1 звучания").Props.Documenttext = peremens.RunProj.GetObjFromUniqName("Окно программы.Текст 1 звучания").Props.Text
        peremens.RunProj.GetObjFromUniqName("Окно программы.Браузер 2 звучания").Props.Documenttext = peremens.RunProj.GetObjFromUniqName("Окно программы.Текст 2 звучания").Props.Text
        peremens.RunProj.GetObjFromUniqName("Окно программы.Браузер 3 звучания").Props.Documenttext = peremens.RunProj.GetObjFromUniqName("Окно программы.Текст 3 звучания").Props.Text
        sobyt.Zavershit()
    End Sub

    Public Sub Окно_программы0Панель_стока_20_Visiblechanged(ByVal sender As Object, ByVal e As EventArgs) Handles Окно_программы0Панель_стока_20.VisibleChanged
        If peremens.RunProj.isINITIALIZATED Then Return
        Dim sobyt As PropertysSobyt = New PropertysSobyt(Окно_программы0Панель_стока_20.MyObj, e, Nothing, "Изменилась видимость")
        ' UCase on both sides makes the test case-insensitive, so "да" counts the same as "Да".
        ' Any other value, including an empty string, takes the Else branch and is recorded as
        ' "Нет".
        If peremens.returnBoolean(UCase(peremens.RunProj.GetObjFromUniqName("Окно программы.Панель стока 2").Props.Visible) = UCase("Да")) Then
            ' In the status table the first index picks the kind of data: 0 is visibility, 1 is
            ' name and 2 is browser document. The second index picks the panel: 1 for panel 2 and
            ' 2 for panel 3.
            peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 1) = "Да"
            ' Рисунок2 in the print window is shown exactly when panel 2 is visible.
            peremens.RunProj.GetObjFromUniqName("Окно распечатки.Рисунок2").Props.Visible = "Да"
        Else
            peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 1) = "Нет"
            peremens.RunProj.GetObjFromUniqName("Окно распечатки.Рисунок2").Props.Visible = "Нет"
        End If
        sobyt.Zavershit()
    End Sub

    Public Sub Окно_программы0Название_стока_20_Textchanged(ByVal sender As Object, ByVal e As EventArgs) Handles Окно_программы0Название_стока_20.TextChanged
        If peremens.RunProj.isINITIALIZATED Then Return
        Dim sobyt As PropertysSobyt = New PropertysSobyt(Окно_программы0Название_стока_20.MyObj, e, Nothing, "Изменение текста")
        ' Copies the whole current name into cell (1, 1) on every text change, so the table always
        ' holds the latest text.
        peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(1, 1) = peremens.RunProj.GetObjFromUniqName("Окно программы.Название стока 2").Props.Text
        sobyt.Zavershit()
    End Sub

    Public Sub Окно_программы0Браузер_стока_20_Navigated(ByVal sender As Object, ByVal e As WebBrowserNavigatedEventArgs) Handles Окно_программы0Браузер_стока_20.Navigated
        If peremens.RunProj.isINITIALIZATED Then Return
        Dim sobyt As PropertysSobyt = New PropertysSobyt(Окно_программы0Браузер_стока_20.MyObj, e, Nothing, "Перешел по ссылке")
        ' Runs after each navigation and stores the browser's Documenttext at that moment, not the
        ' address it navigated to.
        peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(2, 1) = peremens.RunProj.GetObjFromUniqName("Окно программы.Браузер стока 2").Props.Documenttext
        sobyt.Zavershit()
    End Sub

    Public Sub Окно_программы0Закрыть_сток_20_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Окно_программы0Закрыть_сток_20.Click
        If peremens.RunProj.isINITIALIZATED Then Return
        Dim sobyt As PropertysSobyt = New PropertysSobyt(Окно_программы0Закрыть_сток_20.MyObj, e, Nothing, "Клик")
        ' Closing hides panel 2 and sets its name to an empty string; this handler writes nothing
        ' to the status table itself.
        peremens.RunProj.GetObjFromUniqName("Окно программы.Панель стока 2").Props.Visible = "Нет"
        peremens.RunProj.GetObjFromUniqName("Окно программы.Название стока 2").Props.Text = ""
        sobyt.Zavershit()
    End Sub

    Public Sub Окно_программы0Панель_стока_30_Visiblechanged(ByVal sender As Object, ByVal e As EventArgs) Handles Окно_программы0Панель_стока_30.VisibleChanged
        If peremens.RunProj.isINITIALIZATED Then Return
        Dim sobyt As PropertysSobyt = New PropertysSobyt(Окно_программы0Панель_стока_30.MyObj, e, Nothing, "Изменилась видимость")
        ' Same case-insensitive test as for panel 2, but it writes column 2 of the table and
        ' drives Рисунок3.
        If peremens.returnBoolean(UCase(peremens.RunProj.GetObjFromUniqName("Окно программы.Панель стока 3").Props.Visible) = UCase("Да")) Then
            peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 2) = "Да"
            peremens.RunProj.GetObjFromUniqName("Окно распечатки.Рисунок3").Props.Visible = "Да"
        Else
            peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 2) = "Нет"
            peremens.RunProj.GetObjFromUniqName("Окно распечатки.Рисунок3").Props.Visible = "Нет"
        End If
        sobyt.Zavershit()
    End Sub

    Public Sub Окно_программы0Название_стока_30_Textchanged(ByVal sender As Object, ByVal e As EventArgs) Handles Окно_программы0Название_стока_30.TextChanged
        If peremens.RunProj.isINITIALIZATED Then Return
        Dim sobyt As PropertysSobyt = New PropertysSobyt(Окно_программы0Название_стока_30.MyObj, e, Nothing, "Изменение текста")
        ' Keeps cell (1, 2) equal to the current name of panel 3.
        peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(1, 2) = peremens.RunProj.GetObjFromUniqName("Окно программы.Название стока 3").Props.Text
        sobyt.Zavershit()
    End Sub

    Public Sub Окно_программы0Браузер_стока_30_Navigated(ByVal sender As Object, ByVal e As WebBrowserNavigatedEventArgs) Handles Окно_программы0Браузер_стока_30.Navigated
        If peremens.RunProj.isINITIALIZATED Then Return
        Dim sobyt As PropertysSobyt = New PropertysSobyt(Окно_программы0Браузер_стока_30.MyObj, e, Nothing, "Перешел по ссылке")
        ' Stores panel 3's browser document in cell (2, 2) after each navigation.
        peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(2, 2) = peremens.RunProj.GetObjFromUniqName("Окно программы.Браузер стока 3").Props.Documenttext
        sobyt.Zavershit()
    End Sub

    Public Sub Окно_программы0Закрыть_сток_30_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Окно_программы0Закрыть_сток_30.Click
        If peremens.RunProj.isINITIALIZATED Then Return
        Dim sobyt As PropertysSobyt = New PropertysSobyt(Окно_программы0Закрыть_сток_30.MyObj, e, Nothing, "Клик")
        ' Hides panel 3 and clears its name; as with panel 2, the table is not written here.
        peremens.RunProj.GetObjFromUniqName("Окно программы.Панель стока 3").Props.Visible = "Нет"
        peremens.RunProj.GetObjFromUniqName("Окно программы.Название стока 3").Props.Text = ""
        sobyt.Zavershit()
    End Sub
End Module
