Partial Module CodeAlg

    ''' <summary>
    ''' Opens the chosen chord in the lowest-numbered free slot from 1 to 12, and fills only one
    ''' slot per click. If all twelve are taken, it disables the main window and shows the slot
    ''' message window instead.
    ''' </summary>
    Public Sub Окно_программы0В_сток_30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Окно_программы0В_сток_30.Click
        ' Returns before PropEvents exists, so no Zavershit call is owed on this path.
        If peremens.RunProj.isINITIALIZATED Then Exit Sub
        ' Every path after this line must reach PropEvents.Zavershit at the end. A new early exit
        ' below here would skip it.
        Dim PropEvents As PropertysSobyt = New PropertysSobyt(Окно_программы0В_сток_30.MyObj, e, Nothing, "Клик")


        ' Properties hold the strings "Да"/"Нет", and UCase on both sides makes the match
        ' case-insensitive. A slot counts as free only when Visible reads "Нет". Any other value
        ' counts as taken and moves on to the next slot.
        If peremens.returnBoolean(UCase(peremens.RunProj.GetObjFromUniqName("Окно программы.Панель стока 1").Props.Visible) = UCase("Нет")) Then
            ' Setting Visible to "Да" is what marks slot 1 as taken, so the next click fails this
            ' test and moves on to slot 2. For example, with panels 1 and 2 reading "Да" and panel
            ' 3 reading "Нет", one click fills slot 3 only and leaves slots 4 to 12 untouched.
            peremens.RunProj.GetObjFromUniqName("Окно программы.Панель стока 1").Props.Visible = "Да"
            ' The title and the text are read from the tone table and the source text box at click
            ' time. A later change to either one does not update a slot that is already filled.
            peremens.RunProj.GetObjFromUniqName("Окно программы.Название стока 1").Props.Text = peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selecteditemsvalue
            ' Only the browser of the chosen slot receives the text; the same source text box
            ' feeds all twelve branches, so two clicks without editing it give two slots with the
            ' same text.
            peremens.RunProj.GetObjFromUniqName("Окно программы.Браузер стока 1").Props.Documenttext = peremens.RunProj.GetObjFromUniqName("Окно программы.Текст 3 звучания").Props.Text

        ElseIf peremens.returnBoolean(UCase(peremens.RunProj.GetObjFromUniqName("Окно программы.Панель стока 2").Props.Visible) = UCase("Нет")) Then
            ' This slot is reached only when slot 1's panel reads something other than "Нет". The
            ' chain always starts at 1, so if panel 1 ever reads "Нет" again, the next click fills
            ' slot 1 before any higher free slot.
            peremens.RunProj.GetObjFromUniqName("Окно программы.Панель стока 2").Props.Visible = "Да"
            ' Nothing checks that a row is selected in the tone table. The title takes whatever
            ' Selecteditemsvalue returns at this moment, unchanged.
            peremens.RunProj.GetObjFromUniqName("Окно программы.Название стока 2").Props.Text = peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selecteditemsvalue
            ' Each branch repeats the same three writes: panel, title, browser. Only the number
            ' inside the object names changes, and all three names must carry the same number or
            ' one slot's panel would show another slot's title or text.
            peremens.RunProj.GetObjFromUniqName("Окно программы.Браузер стока 2").Props.Documenttext = peremens.RunProj.GetObjFromUniqName("Окно программы.Текст 3 звучания").Props.Text

        ElseIf peremens.returnBoolean(UCase(peremens.RunProj.GetObjFromUniqName("Окно программы.Панель стока 3").Props.Visible) = UCase("Нет")) Then
            ' The object names are matched as full strings of the form "Окно программы.<name> N".
            ' Renaming an object in the project means editing every string that refers to it here.
            peremens.RunProj.GetObjFromUniqName("Окно программы.Панель стока 3").Props.Visible = "Да"
            peremens.RunProj.GetObjFromUniqName("Окно программы.Название стока 3").Props.Text = peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selecteditemsvalue
            peremens.RunProj.GetObjFromUniqName("Окно программы.Браузер стока 3").Props.Documenttext = peremens.RunProj.GetObjFromUniqName("Окно программы.Текст 3 звучания").Props.Text

        ElseIf peremens.returnBoolean(UCase(peremens.RunProj.GetObjFromUniqName("Окно программы.Панель стока 4").Props.Visible) = UCase("Нет")) Then
            ' Slot 4 is tested only after slots 1 to 3 have each read something other than "Нет".
            ' Each click evaluates at most twelve Visible tests before it either fills a slot or
            ' reaches the Else.
            peremens.RunProj.GetObjFromUniqName("Окно программы.Панель стока 4").Props.Visible = "Да"
            peremens.RunProj.GetObjFromUniqName("Окно программы.Название стока 4").Props.Text = peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selecteditemsvalue
            peremens.RunProj.GetObjFromUniqName("Окно программы.Браузер стока 4").Props.Documenttext = peremens.RunProj.GetObjFromUniqName("Окно программы.Текст 3 звучания").Props.Text

        ElseIf peremens.returnBoolean(UCase(peremens.RunProj.GetObjFromUniqName("Окно программы.Панель стока 5").Props.Visible) = UCase("Нет")) Then
            peremens.RunProj.GetObjFromUniqName("Окно программы.Панель стока 5").Props.Visible = "Да"
            peremens.RunProj.GetObjFromUniqName("Окно программы.Название стока 5").Props.Text = peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selecteditemsvalue
            peremens.RunProj.GetObjFromUniqName("Окно программы.Браузер стока 5").Props.Documenttext = peremens.RunProj.GetObjFromUniqName("Окно программы.Текст 3 звучания").Props.Text

        ElseIf peremens.returnBoolean(UCase(peremens.RunProj.GetObjFromUniqName("Окно программы.Панель стока 6").Props.Visible) = UCase("Нет")) Then
            ' From slot 6 on, the pattern is unchanged. The lowest number whose panel reads "Нет"
            ' always wins, whatever order the slots were filled or emptied in.
            peremens.RunProj.GetObjFromUniqName("Окно программы.Панель стока 6").Props.Visible = "Да"
            peremens.RunProj.GetObjFromUniqName("Окно программы.Название стока 6").Props.Text = peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selecteditemsvalue
            peremens.RunProj.GetObjFromUniqName("Окно программы.Браузер стока 6").Props.Documenttext = peremens.RunProj.GetObjFromUniqName("Окно программы.Текст 3 звучания").Props.Text

        ElseIf peremens.returnBoolean(UCase(peremens.RunProj.GetObjFromUniqName("Окно программы.Панель стока 7").Props.Visible) = UCase("Нет")) Then
            peremens.RunProj.GetObjFromUniqName("Окно программы.Панель стока 7").Props.Visible = "Да"
            peremens.RunProj.GetObjFromUniqName("Окно программы.Название стока 7").Props.Text = peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selecteditemsvalue
            peremens.RunProj.GetObjFromUniqName("Окно программы.Браузер стока 7").Props.Documenttext = peremens.RunProj.GetObjFromUniqName("Окно программы.Текст 3 звучания").Props.Text

        ElseIf peremens.returnBoolean(UCase(peremens.RunProj.GetObjFromUniqName("Окно программы.Панель стока 8").Props.Visible) = UCase("Нет")) Then
            ' If panels 1 to 7 read "Да" and panel 8 reads "Нет", this branch runs and the click
            ' ends at PropEvents.Zavershit without looking at slots 9 to 12.
            peremens.RunProj.GetObjFromUniqName("Окно программы.Панель стока 8").Props.Visible = "Да"
            peremens.RunProj.GetObjFromUniqName("Окно программы.Название стока 8").Props.Text = peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selecteditemsvalue
            peremens.RunProj.GetObjFromUniqName("Окно программы.Браузер стока 8").Props.Documenttext = peremens.RunProj.GetObjFromUniqName("Окно программы.Текст 3 звучания").Props.Text

        ElseIf peremens.returnBoolean(UCase(peremens.RunProj.GetObjFromUniqName("Окно программы.Панель стока 9").Props.Visible) = UCase("Нет")) Then
            peremens.RunProj.GetObjFromUniqName("Окно программы.Панель стока 9").Props.Visible = "Да"
            peremens.RunProj.GetObjFromUniqName("Окно программы.Название стока 9").Props.Text = peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selecteditemsvalue
            peremens.RunProj.GetObjFromUniqName("Окно программы.Браузер стока 9").Props.Documenttext = peremens.RunProj.GetObjFromUniqName("Окно программы.Текст 3 звучания").Props.Text

        ElseIf peremens.returnBoolean(UCase(peremens.RunProj.GetObjFromUniqName("Окно программы.Панель стока 10").Props.Visible) = UCase("Нет")) Then
            ' Two-digit numbers sit in the names exactly like the one-digit ones, so "Панель стока
            ' 10" and "Панель стока 1" are different objects.
            peremens.RunProj.GetObjFromUniqName("Окно программы.Панель стока 10").Props.Visible = "Да"
            peremens.RunProj.GetObjFromUniqName("Окно программы.Название стока 10").Props.Text = peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selecteditemsvalue
            peremens.RunProj.GetObjFromUniqName("Окно программы.Браузер стока 10").Props.Documenttext = peremens.RunProj.GetObjFromUniqName("Окно программы.Текст 3 звучания").Props.Text

        ElseIf peremens.returnBoolean(UCase(peremens.RunProj.GetObjFromUniqName("Окно программы.Панель стока 11").Props.Visible) = UCase("Нет")) Then
            ' To add a thirteenth slot, insert a new ElseIf with the same three writes after the
            ' slot 12 branch and before the Else. Otherwise the Else would run before the new slot
            ' is ever tried.
            peremens.RunProj.GetObjFromUniqName("Окно программы.Панель стока 11").Props.Visible = "Да"
            peremens.RunProj.GetObjFromUniqName("Окно программы.Название стока 11").Props.Text = peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selecteditemsvalue
            peremens.RunProj.GetObjFromUniqName("Окно программы.Браузер стока 11").Props.Documenttext = peremens.RunProj.GetObjFromUniqName("Окно программы.Текст 3 звучания").Props.Text

        ElseIf peremens.returnBoolean(UCase(peremens.RunProj.GetObjFromUniqName("Окно программы.Панель стока 12").Props.Visible) = UCase("Нет")) Then
            ' This is the last free-slot test. When all twelve panels read anything other than
            ' "Нет", including an empty value, control falls through to the Else.
            peremens.RunProj.GetObjFromUniqName("Окно программы.Панель стока 12").Props.Visible = "Да"
            peremens.RunProj.GetObjFromUniqName("Окно программы.Название стока 12").Props.Text = peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selecteditemsvalue
            ' After this write, all twelve slots are taken. The next click takes the Else path
            ' until some panel reads "Нет" again.
            peremens.RunProj.GetObjFromUniqName("Окно программы.Браузер стока 12").Props.Documenttext = peremens.RunProj.GetObjFromUniqName("Окно программы.Текст 3 звучания").Props.Text

        Else
            ' The main window is disabled before the message is shown. This handler never sets
            ' Enabled back to "Да".
            peremens.RunProj.GetObjFromUniqName("Окно программы.Окно программы").Props.Enabled = "Нет"
            ' The message window's name starts with its own prefix, "Окно сообщения стока", unlike
            ' every other object in this handler, which sits under "Окно программы". Show is
            ' called after the main window has been disabled.
            peremens.RunProj.GetObjFromUniqName("Окно сообщения стока.Окно сообщения стока").Props.Show()
        End If

        ' Placed after End If, this call runs once per click for every branch, the Else included.
        ' Exactly one branch of the chain runs before it.
        PropEvents.Zavershit()
    End Sub

End Module
