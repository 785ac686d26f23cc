' Keeps a shared status table ("Таблица состояния стока") in step with the controls for stocks 9
' through 12 on the program window. A name box changing text, a browser navigating or a panel
' changing visibility each copies one value into that table, and a panel's visibility also shows
' or hides the matching picture on the print window. Close buttons hide a stock's panel and blank
' its name. Every handler exits at once while RunProj.isINITIALIZATED is true, and otherwise opens
' a PropertysSobyt first and calls its Zavershit last.
Partial Module CodeAlg

    ''' <summary>
    ''' Copies stock 9's name into the status table. The first index picks the kind of value (0
    ''' visibility, 1 name, 2 document text) and the second is the stock number minus one, so stock
    ''' 9 writes to (1, 8).
    ''' </summary>
    Sub Окно_программы0Название_стока_90_Textchanged(sender As Object, e As EventArgs) Handles Окно_программы0Название_стока_90.TextChanged
        ' The guard comes before PropertysSobyt is created, so no event record is opened and the
        ' table is left untouched.
        If RunProj.isINITIALIZATED Then Exit Sub
        ' This line opens the record that ps.Zavershit closes, so any new write for this event
        ' belongs between the two calls.
        Dim ps As New PropertysSobyt(Окно_программы0Название_стока_90.MyObj, e, Nothing, "Изменение текста")
        ' The text is read through RunProj by unique name, not taken from sender, so the value
        ' stored is whatever Props.Text reports.
        RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(1, 8) = RunProj.GetObjFromUniqName("Окно программы.Название стока 9").Props.Text
        ps.Zavershit()
    End Sub

    ''' <summary>
    ''' Stores browser 9's page text at (2, 8). Each navigation overwrites the previous value, so
    ''' the table only keeps the latest page.
    ''' </summary>
    Sub Окно_программы0Браузер_стока_90_Navigated(sender As Object, e As WebBrowserNavigatedEventArgs) Handles Окно_программы0Браузер_стока_90.Navigated
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim ps As New PropertysSobyt(Окно_программы0Браузер_стока_90.MyObj, e, Nothing, "Перешел по ссылке")
        RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(2, 8) = RunProj.GetObjFromUniqName("Окно программы.Браузер стока 9").Props.Documenttext
        ps.Zavershit()
    End Sub

    ''' <summary>
    ''' Visible takes the strings "Да"/"Нет" rather than a Boolean. Closing stock 9 writes "Нет" and
    ''' clears the name to an empty string.
    ''' </summary>
    Sub Окно_программы0Закрыть_сток_90_Click(sender As Object, e As EventArgs) Handles Окно_программы0Закрыть_сток_90.Click
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim ps As New PropertysSobyt(Окно_программы0Закрыть_сток_90.MyObj, e, Nothing, "Клик")
        RunProj.GetObjFromUniqName("Окно программы.Панель стока 9").Props.Visible = "Нет"
        RunProj.GetObjFromUniqName("Окно программы.Название стока 9").Props.Text = ""
        ps.Zavershit()
    End Sub

    ''' <summary>
    ''' Mirrors panel 10's visibility into two places kept in the same state: table cell (0, 9) and
    ''' Рисунок10 on the print window.
    ''' </summary>
    Sub Окно_программы0Панель_стока_100_Visiblechanged(sender As Object, e As EventArgs) Handles Окно_программы0Панель_стока_100.VisibleChanged
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim ps As New PropertysSobyt(Окно_программы0Панель_стока_100.MyObj, e, Nothing, "Изменилась видимость")
        ' Both sides are upper-cased, so "да" or "ДА" count as shown. Any other text takes the
        ' Else branch and records "Нет".
        If returnBoolean(UCase(RunProj.GetObjFromUniqName("Окно программы.Панель стока 10").Props.Visible) = UCase("Да")) Then
            RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 9) = "Да"
            RunProj.GetObjFromUniqName("Окно распечатки.Рисунок10").Props.Visible = "Да"
        Else
            RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 9) = "Нет"
            RunProj.GetObjFromUniqName("Окно распечатки.Рисунок10").Props.Visible = "Нет"
        End If
        ps.Zavershit()
    End Sub

    ''' <summary>
    ''' Same as the stock 9 name handler with second index 9, which is stock 10 minus one.
    ''' </summary>
    Sub Окно_программы0Название_стока_100_Textchanged(sender As Object, e As EventArgs) Handles Окно_программы0Название_стока_100.TextChanged
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim ps As New PropertysSobyt(Окно_программы0Название_стока_100.MyObj, e, Nothing, "Изменение текста")
        RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(1, 9) = RunProj.GetObjFromUniqName("Окно программы.Название стока 10").Props.Text
        ps.Zavershit()
    End Sub

    ''' <summary>
    ''' Browser 10's page text replaces whatever was stored at (2, 9).
    ''' </summary>
    Sub Окно_программы0Браузер_стока_100_Navigated(sender As Object, e As WebBrowserNavigatedEventArgs) Handles Окно_программы0Браузер_стока_100.Navigated
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim ps As New PropertysSobyt(Окно_программы0Браузер_стока_100.MyObj, e, Nothing, "Перешел по ссылке")
        RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(2, 9) = RunProj.GetObjFromUniqName("Окно программы.Браузер стока 10").Props.Documenttext
        ps.Zavershit()
    End Sub

    ''' <summary>
    ''' The panel and name box changed here are the same objects the stock 10 handlers above read by
    ''' unique name.
    ''' </summary>
    Sub Окно_программы0Закрыть_сток_100_Click(sender As Object, e As EventArgs) Handles Окно_программы0Закрыть_сток_100.Click
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim ps As New PropertysSobyt(Окно_программы0Закрыть_сток_100.MyObj, e, Nothing, "Клик")
        RunProj.GetObjFromUniqName("Окно программы.Панель стока 10").Props.Visible = "Нет"
        RunProj.GetObjFromUniqName("Окно программы.Название стока 10").Props.Text = ""
        ps.Zavershit()
    End Sub

    ''' <summary>
    ''' Worked mapping for stock 11: the picture keeps the stock number (Рисунок11), while the table
    ''' index is one less (0, 10). Change one without the other and the table and print window stop
    ''' matching.
    ''' </summary>
    Sub Окно_программы0Панель_стока_110_Visiblechanged(sender As Object, e As EventArgs) Handles Окно_программы0Панель_стока_110.VisibleChanged
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim ps As New PropertysSobyt(Окно_программы0Панель_стока_110.MyObj, e, Nothing, "Изменилась видимость")
        ' Upper-casing makes this comparison case-insensitive, as it is for stock 10.
        If returnBoolean(UCase(RunProj.GetObjFromUniqName("Окно программы.Панель стока 11").Props.Visible) = UCase("Да")) Then
            RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 10) = "Да"
            RunProj.GetObjFromUniqName("Окно распечатки.Рисунок11").Props.Visible = "Да"
        Else
            RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 10) = "Нет"
            RunProj.GetObjFromUniqName("Окно распечатки.Рисунок11").Props.Visible = "Нет"
        End If
        ps.Zavershit()
    End Sub

    ''' <summary>
    ''' Stock 11's name goes to (1, 10); the name, browser and visibility entries of one stock share
    ''' that second index.
    ''' </summary>
    Sub Окно_программы0Название_стока_110_Textchanged(sender As Object, e As EventArgs) Handles Окно_программы0Название_стока_110.TextChanged
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim ps As New PropertysSobyt(Окно_программы0Название_стока_110.MyObj, e, Nothing, "Изменение текста")
        RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(1, 10) = RunProj.GetObjFromUniqName("Окно программы.Название стока 11").Props.Text
        ps.Zavershit()
    End Sub

    ''' <summary>
    ''' Stock 11's page text is stored at (2, 10).
    ''' </summary>
    Sub Окно_программы0Браузер_стока_110_Navigated(sender As Object, e As WebBrowserNavigatedEventArgs) Handles Окно_программы0Браузер_стока_110.Navigated
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim ps As New PropertysSobyt(Окно_программы0Браузер_стока_110.MyObj, e, Nothing, "Перешел по ссылке")
        RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(2, 10) = RunProj.GetObjFromUniqName("Окно программы.Браузер стока 11").Props.Documenttext
        ps.Zavershit()
    End Sub

    ''' <summary>
    ''' Hides panel 11 and blanks name 11, using the same two unique names the stock 11 handlers
    ''' read.
    ''' </summary>
    Sub Окно_программы0Закрыть_сток_110_Click(sender As Object, e As EventArgs) Handles Окно_программы0Закрыть_сток_110.Click
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim ps As New PropertysSobyt(Окно_программы0Закрыть_сток_110.MyObj, e, Nothing, "Клик")
        RunProj.GetObjFromUniqName("Окно программы.Панель стока 11").Props.Visible = "Нет"
        RunProj.GetObjFromUniqName("Окно программы.Название стока 11").Props.Text = ""
        ps.Zavershit()
    End Sub

    ''' <summary>
    ''' Stock 12 uses second index 11, the highest in this module. Its print-window picture is
    ''' Рисунок12.
    ''' </summary>
    Sub Окно_программы0Панель_стока_120_Visiblechanged(sender As Object, e As EventArgs) Handles Окно_программы0Панель_стока_120.VisibleChanged
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim ps As New PropertysSobyt(Окно_программы0Панель_стока_120.MyObj, e, Nothing, "Изменилась видимость")
        If returnBoolean(UCase(RunProj.GetObjFromUniqName("Окно программы.Панель стока 12").Props.Visible) = UCase("Да")) Then
            RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 11) = "Да"
            RunProj.GetObjFromUniqName("Окно распечатки.Рисунок12").Props.Visible = "Да"
        Else
            RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 11) = "Нет"
            RunProj.GetObjFromUniqName("Окно распечатки.Рисунок12").Props.Visible = "Нет"
        End If
        ps.Zavershit()
    End Sub

    ''' <summary>
    ''' Stock 12's name is written to (1, 11).
    ''' </summary>
    Sub Окно_программы0Название_стока_120_Textchanged(sender As Object, e As EventArgs) Handles Окно_программы0Название_стока_120.TextChanged
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim ps As New PropertysSobyt(Окно_программы0Название_стока_120.MyObj, e, Nothing, "Изменение текста")
        RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(1, 11) = RunProj.GetObjFromUniqName("Окно программы.Название стока 12").Props.Text
        ps.Zavershit()
    End Sub

    ''' <summary>
    ''' Stock 12's page text is written to (2, 11) on every navigation.
    ''' </summary>
    Sub Окно_программы0Браузер_стока_120_Navigated(sender As Object, e As WebBrowserNavigatedEventArgs) Handles Окно_программы0Браузер_стока_120.Navigated
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim ps As New PropertysSobyt(Окно_программы0Браузер_стока_120.MyObj, e, Nothing, "Перешел по ссылке")
        RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(2, 11) = RunProj.GetObjFromUniqName("Окно программы.Браузер стока 12").Props.Documenttext
        ps.Zavershit()
    End Sub

    ''' <summary>
    ''' Closing stock 12 writes "Нет" to panel 12's Visible and "" to name 12's Text, in that order,
    ''' just as the other close buttons do.
    ''' </summary>
    Sub Окно_программы0Закрыть_сток_120_Click(sender As Object, e As EventArgs) Handles Окно_программы0Закрыть_сток_120.Click
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim ps As New PropertysSobyt(Окно_программы0Закрыть_сток_120.MyObj, e, Nothing, "Клик")
        RunProj.GetObjFromUniqName("Окно программы.Панель стока 12").Props.Visible = "Нет"
        RunProj.GetObjFromUniqName("Окно программы.Название стока 12").Props.Text = ""
        ps.Zavershit()
    End Sub

End Module
