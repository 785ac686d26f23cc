' Keeps a shared status table and the print window in step with the panels for entries 6 to 9, by
' handling events of controls on the program window. For each entry, the panel's visibility, the
' name text and the browser's document text are copied into rows 0, 1 and 2 of one table column.
' That column's index is the entry number minus one. Visibility also shows or hides the matching
' picture on the print window. Every handler returns at once while RunProj.isINITIALIZATED is
' true; otherwise it creates a PropertysSobyt for the sender's MyObj, does its work, then calls
' Zavershit on it.
Partial Friend Module CodeAlg

    ''' <summary>
    ''' Visibility is read from the panel found by its unique name rather than from sender, so the
    ''' table and picture follow whatever string the panel's Props.Visible holds after the change.
    ''' </summary>
    Public Sub Окно_программы0Панель_стока_60_Visiblechanged(sender As Object, e As System.EventArgs) Handles Окно_программы0Панель_стока_60.VisibleChanged
        ' Returning during initialization keeps setup-time property changes from overwriting the
        ' table and print window.
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim Sob As New PropertysSobyt(Окно_программы0Панель_стока_60.MyObj, e, Nothing, "Изменилась видимость")
        ' Both sides go through UCase, so "да" or "ДА" count as visible; any other value,
        ' including an empty string, takes the Else branch and writes "Нет".
        If returnBoolean(UCase(RunProj.GetObjFromUniqName("Окно программы.Панель стока 6").Props.Visible) = UCase("Да")) Then
            ' Column 5 belongs to entry 6 (entry number minus one); row 0 holds the visibility
            ' flag as a "Да" or "Нет" string.
            RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 5) = "Да"
            ' The print window shows picture 6 only while panel 6 is visible, because both
            ' branches set it to the same string as the table cell.
            RunProj.GetObjFromUniqName("Окно распечатки.Рисунок6").Props.Visible = "Да"
        Else
            RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 5) = "Нет"
            RunProj.GetObjFromUniqName("Окно распечатки.Рисунок6").Props.Visible = "Нет"
        End If
        ' Zavershit is called last, after all writes, pairing with the PropertysSobyt created at
        ' the start; every handler in this module ends the same way.
        Sob.Zavershit()
    End Sub
    Public Sub Окно_программы0Название_стока_60_Textchanged(sender As Object, e As System.EventArgs) Handles Окно_программы0Название_стока_60.TextChanged
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim Sob As New PropertysSobyt(Окно_программы0Название_стока_60.MyObj, e, Nothing, "Изменение текста")
        ' Row 1 of column 5 receives the name text as it stands, so clearing the name box writes
        ' an empty string into the cell.
        RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(1, 5) = RunProj.GetObjFromUniqName("Окно программы.Название стока 6").Props.Text
        Sob.Zavershit()
    End Sub
    Public Sub Окно_программы0Браузер_стока_60_Navigated(sender As Object, e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles Окно_программы0Браузер_стока_60.Navigated
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim Sob As New PropertysSobyt(Окно_программы0Браузер_стока_60.MyObj, e, Nothing, "Перешел по ссылке")
        ' Stores the browser's whole document text, read by unique name, not anything taken from
        ' e; row 2 of column 5 therefore holds page content.
        RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(2, 5) = RunProj.GetObjFromUniqName("Окно программы.Браузер стока 6").Props.Documenttext
        Sob.Zavershit()
    End Sub
    Public Sub Окно_программы0Закрыть_сток_60_Click(sender As Object, e As System.EventArgs) Handles Окно_программы0Закрыть_сток_60.Click
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim Sob As New PropertysSobyt(Окно_программы0Закрыть_сток_60.MyObj, e, Nothing, "Клик")
        ' Hiding goes through Props.Visible with the "Нет" string, the same kind of value the
        ' visibility handler tests against.
        RunProj.GetObjFromUniqName("Окно программы.Панель стока 6").Props.Visible = "Нет"
        ' The name is cleared after the panel is hidden, so a closed entry is left with an empty
        ' name.
        RunProj.GetObjFromUniqName("Окно программы.Название стока 6").Props.Text = ""
        Sob.Zavershit()
    End Sub

    Public Sub Окно_программы0Панель_стока_70_Visiblechanged(sender As Object, e As System.EventArgs) Handles Окно_программы0Панель_стока_70.VisibleChanged
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim Sob As New PropertysSobyt(Окно_программы0Панель_стока_70.MyObj, e, Nothing, "Изменилась видимость")
        ' Same rule as for entry 6, one column to the right: entry 7 uses column 6 and picture 7.
        If returnBoolean(UCase(RunProj.GetObjFromUniqName("Окно программы.Панель стока 7").Props.Visible) = UCase("Да")) Then
            RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 6) = "Да"
            RunProj.GetObjFromUniqName("Окно распечатки.Рисунок7").Props.Visible = "Да"
        Else
            RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 6) = "Нет"
            RunProj.GetObjFromUniqName("Окно распечатки.Рисунок7").Props.Visible = "Нет"
        End If
        Sob.Zavershit()
    End Sub
    Public Sub Окно_программы0Название_стока_70_Textchanged(sender As Object, e As System.EventArgs) Handles Окно_программы0Название_стока_70.TextChanged
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim Sob As New PropertysSobyt(Окно_программы0Название_стока_70.MyObj, e, Nothing, "Изменение текста")
        ' Row 1, column 6 takes the name text of entry 7.
        RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(1, 6) = RunProj.GetObjFromUniqName("Окно программы.Название стока 7").Props.Text
        Sob.Zavershit()
    End Sub
    Public Sub Окно_программы0Браузер_стока_70_Navigated(sender As Object, e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles Окно_программы0Браузер_стока_70.Navigated
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim Sob As New PropertysSobyt(Окно_программы0Браузер_стока_70.MyObj, e, Nothing, "Перешел по ссылке")
        ' Row 2, column 6 takes the document text of browser 7.
        RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(2, 6) = RunProj.GetObjFromUniqName("Окно программы.Браузер стока 7").Props.Documenttext
        Sob.Zavershit()
    End Sub
    Public Sub Окно_программы0Закрыть_сток_70_Click(sender As Object, e As System.EventArgs) Handles Окно_программы0Закрыть_сток_70.Click
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim Sob As New PropertysSobyt(Окно_программы0Закрыть_сток_70.MyObj, e, Nothing, "Клик")
        ' Closing entry 7 hides panel 7 and then empties its name, in that order.
        RunProj.GetObjFromUniqName("Окно программы.Панель стока 7").Props.Visible = "Нет"
        RunProj.GetObjFromUniqName("Окно программы.Название стока 7").Props.Text = ""
        Sob.Zavershit()
    End Sub

    Public Sub Окно_программы0Панель_стока_80_Visiblechanged(sender As Object, e As System.EventArgs) Handles Окно_программы0Панель_стока_80.VisibleChanged
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim Sob As New PropertysSobyt(Окно_программы0Панель_стока_80.MyObj, e, Nothing, "Изменилась видимость")
        ' Entry 8 maps to column 7; for example, panel 8 with Visible "да" gives UCase "ДА", which
        ' equals UCase("Да"), so cell (0, 7) and picture 8 both become "Да".
        If returnBoolean(UCase(RunProj.GetObjFromUniqName("Окно программы.Панель стока 8").Props.Visible) = UCase("Да")) Then
            RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 7) = "Да"
            RunProj.GetObjFromUniqName("Окно распечатки.Рисунок8").Props.Visible = "Да"
        Else
            RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 7) = "Нет"
            RunProj.GetObjFromUniqName("Окно распечатки.Рисунок8").Props.Visible = "Нет"
        End If
        Sob.Zavershit()
    End Sub
    Public Sub Окно_программы0Название_стока_80_Textchanged(sender As Object, e As System.EventArgs) Handles Окно_программы0Название_стока_80.TextChanged
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim Sob As New PropertysSobyt(Окно_программы0Название_стока_80.MyObj, e, Nothing, "Изменение текста")
        ' The name of entry 8 goes to row 1, column 7.
        RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(1, 7) = RunProj.GetObjFromUniqName("Окно программы.Название стока 8").Props.Text
        Sob.Zavershit()
    End Sub
    Public Sub Окно_программы0Браузер_стока_80_Navigated(sender As Object, e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles Окно_программы0Браузер_стока_80.Navigated
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim Sob As New PropertysSobyt(Окно_программы0Браузер_стока_80.MyObj, e, Nothing, "Перешел по ссылке")
        ' The document text of browser 8 goes to row 2, column 7.
        RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(2, 7) = RunProj.GetObjFromUniqName("Окно программы.Браузер стока 8").Props.Documenttext
        Sob.Zavershit()
    End Sub
    Public Sub Окно_программы0Закрыть_сток_80_Click(sender As Object, e As System.EventArgs) Handles Окно_программы0Закрыть_сток_80.Click
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim Sob As New PropertysSobyt(Окно_программы0Закрыть_сток_80.MyObj, e, Nothing, "Клик")
        ' Same close sequence as for entries 6 and 7, applied to panel 8 and name 8.
        RunProj.GetObjFromUniqName("Окно программы.Панель стока 8").Props.Visible = "Нет"
        RunProj.GetObjFromUniqName("Окно программы.Название стока 8").Props.Text = ""
        Sob.Zavershit()
    End Sub

    Public Sub Окно_программы0Панель_стока_90_Visiblechanged(sender As Object, e As System.EventArgs) Handles Окно_программы0Панель_стока_90.VisibleChanged
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim Sob As New PropertysSobyt(Окно_программы0Панель_стока_90.MyObj, e, Nothing, "Изменилась видимость")
        ' Entry 9 maps to column 8, the highest column written in this module.
        If returnBoolean(UCase(RunProj.GetObjFromUniqName("Окно программы.Панель стока 9").Props.Visible) = UCase("Да")) Then
            RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 8) = "Да"
            RunProj.GetObjFromUniqName("Окно распечатки.Рисунок9").Props.Visible = "Да"
        Else
            RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 8) = "Нет"
            RunProj.GetObjFromUniqName("Окно распечатки.Рисунок9").Props.Visible = "Нет"
        End If
        ' Ends the entry 9 visibility event after cell (0, 8) and picture 9 are set.
        Sob.Zavershit()
    End Sub

End Module
