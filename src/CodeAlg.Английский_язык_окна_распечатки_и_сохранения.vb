' Event handlers for the main, print and chord-save windows, all working through the RunProj
' object registry, where each control is fetched by a "Window.Control" unique name. Every handler
' returns at once while RunProj.isINITIALIZATED is true. Otherwise it builds a PropertysSobyt
' record for its event, does its work and ends with Zavershit. The English-language handler
' rewrites captions across several windows and stores the choice in \data\lan. The save window
' keeps its folder in the "Память пути" object: it is loaded from \data\path on creation, changed
' by the folder dialog and written back on closing.
Partial Module CodeAlg

#Region " Окно программы "

    Public Sub Окно_программы0Меню_Английский_язык0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Окно_программы0Меню_Английский_язык0.Click
        ' While isINITIALIZATED is true the handler does nothing, so no PropertysSobyt is created
        ' and Zavershit is not called; the same guard opens every handler here.
        If RunProj.isINITIALIZATED Then Return
        Dim Sobytie As New PropertysSobyt(Окно_программы0Меню_Английский_язык0.MyObj, e, Nothing, "Клик")


        ' Captions are rewritten by unique name across the main, print, save, help, about and
        ' stock-message windows, not only on the window whose menu was clicked.
        RunProj.GetObjFromUniqName("Окно программы.Меню программы GC Справка").Props.Text = "Help"
        RunProj.GetObjFromUniqName("Окно программы.Меню программы GC Новые аккорды").Props.Text = "New chords"
        RunProj.GetObjFromUniqName("Окно программы.Меню программы GC О программе").Props.Text = "About"
        RunProj.GetObjFromUniqName("Окно программы.Меню программы GC Открыть").Props.Text = "Open"
        RunProj.GetObjFromUniqName("Окно программы.Меню программы GC Печать").Props.Text = "Print"
        RunProj.GetObjFromUniqName("Окно программы.Меню программы GC Помощь").Props.Text = "How to use"
        RunProj.GetObjFromUniqName("Окно программы.Меню программы GC Язык").Props.Text = "Language"
        RunProj.GetObjFromUniqName("Окно программы.Меню программы GC Сохранить").Props.Text = "Save"

        RunProj.GetObjFromUniqName("Окно программы.Кнопка стока").Props.Text = "Chords stock panel"

        ' These controls get only a ToolTip, not a Text.
        RunProj.GetObjFromUniqName("Окно программы.Глазки").Props.ToolTip = "See..."
        RunProj.GetObjFromUniqName("Окно программы.В сток 1").Props.ToolTip = "In Stock"
        RunProj.GetObjFromUniqName("Окно программы.В сток 2").Props.ToolTip = "In Stock"
        RunProj.GetObjFromUniqName("Окно программы.В сток 3").Props.ToolTip = "In Stock"

        RunProj.GetObjFromUniqName("Окно распечатки.Меню печати Настройки печати").Props.Text = "Print settings"
        RunProj.GetObjFromUniqName("Окно распечатки.Меню печати Предварительный просмотр").Props.Text = "Preview"
        RunProj.GetObjFromUniqName("Окно распечатки.Меню печати Печать").Props.Text = "Print"

        RunProj.GetObjFromUniqName("Окно распечатки.Текст названия печати").Props.Text = "My chords..."

        RunProj.GetObjFromUniqName("Окно сохранения аккордов.Надпись названия аккордов").Props.Text = "File name:"
        RunProj.GetObjFromUniqName("Окно сохранения аккордов.Надпись папки сохранения").Props.Text = "Save to:"
        RunProj.GetObjFromUniqName("Окно сохранения аккордов.Кнопка сохранения").Props.Text = "Save"
        RunProj.GetObjFromUniqName("Окно сохранения аккордов.Кнопка закрытия").Props.Text = "Cancel"

        RunProj.GetObjFromUniqName("Окно справки.Как читать аккорды").Props.Text = "How to read chords?"
        RunProj.GetObjFromUniqName("Окно справки.Как пользоваться программой").Props.Text = "How to use the program?"
        ' The help body is not hard-coded here: it is copied from the label that holds the English
        ' help text, so editing that label changes what is shown.
        RunProj.GetObjFromUniqName("Окно справки.Текст справки").Props.Text = RunProj.GetObjFromUniqName("Окно справки.Надпись помощи английская").Props.Text

        RunProj.GetObjFromUniqName("Окно о программе.Надпись1").Props.Text = "Guitar Chords Library v.1.0.0," + vbCrLf + "John Smith, 2010"

        RunProj.GetObjFromUniqName("Окно сообщения стока.Надпись сообщения стока").Props.Text = "Stock panel is filled!"

        RunProj.GetObjFromUniqName("Окно распечатки.Окно распечатки").Props.Text = "Chords printing"
        RunProj.GetObjFromUniqName("Окно справки.Окно справки").Props.Text = "How to read chords/use the program?"
        RunProj.GetObjFromUniqName("Окно о программе.Окно о программе").Props.Text = "About"

        ' The two language menu items swap state: English gets the pic27 image, while the Russian
        ' item's Image is set to the value "Никакой".
        RunProj.GetObjFromUniqName("Окно программы.Меню Английский язык").Props.Text = "English"
        RunProj.GetObjFromUniqName("Окно программы.Меню Английский язык").Props.Image = "data\pictures\pic27.png"
        RunProj.GetObjFromUniqName("Окно программы.Меню Русский язык").Props.Text = "Russian"
        RunProj.GetObjFromUniqName("Окно программы.Меню Русский язык").Props.Image = "Никакой"

        '' Сохраняем сведения в фале
        RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Saveinfile("\data\lan", "en", "по умолчанию")

        ' Zavershit runs only after "en" has been written to \data\lan, closing the record opened
        ' at the start of the handler.
        Sobytie.Zavershit()
    End Sub

    Public Sub Окно_распечатки0Меню_печати_Предварительный_просмотр0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Окно_распечатки0Меню_печати_Предварительный_просмотр0.Click
        If RunProj.isINITIALIZATED Then Return
        Dim Sobytie As New PropertysSobyt(Окно_распечатки0Меню_печати_Предварительный_просмотр0.MyObj, e, Nothing, "Клик")

        ' The preview, page-settings and print menu handlers all call into the same "Окно печати"
        ' object.
        RunProj.GetObjFromUniqName("Окно распечатки.Окно печати").Props.ShowPrevDialog()

        Sobytie.Zavershit()
    End Sub

    Public Sub Окно_распечатки0Меню_печати_Настройки_печати0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Окно_распечатки0Меню_печати_Настройки_печати0.Click
        If RunProj.isINITIALIZATED Then Return
        Dim Sobytie As New PropertysSobyt(Окно_распечатки0Меню_печати_Настройки_печати0.MyObj, e, Nothing, "Клик")

        RunProj.GetObjFromUniqName("Окно распечатки.Окно печати").Props.ShowPageDialog()

        Sobytie.Zavershit()
    End Sub

    Public Sub Окно_распечатки0Меню_печати_Печать0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Окно_распечатки0Меню_печати_Печать0.Click
        If RunProj.isINITIALIZATED Then Return
        Dim Sobytie As New PropertysSobyt(Окно_распечатки0Меню_печати_Печать0.MyObj, e, Nothing, "Клик")


        RunProj.GetObjFromUniqName("Окно распечатки.Окно печати").Props.Print()

        Sobytie.Zavershit()
    End Sub


#End Region

#Region " Окно распечатки "

    Public Sub Окно_распечатки0Окно_распечатки0_Formclosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Окно_распечатки0Окно_распечатки0.FormClosing
        If RunProj.isINITIALIZATED Then Return
        Dim Sobytie As New PropertysSobyt(Окно_распечатки0Окно_распечатки0.MyObj, e, Nothing, "Закрытие окна")

        ' Closing the print window calls Hide on it and gives focus back to the main window; the
        ' closing arguments in e are not changed here.
        RunProj.GetObjFromUniqName("Окно распечатки.Окно распечатки").Props.Hide()
        RunProj.GetObjFromUniqName("Окно программы.Окно программы").Props.Focus()

        Sobytie.Zavershit()
    End Sub

    Public Sub Окно_распечатки0Окно_распечатки0_Created(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Окно_распечатки0Окно_распечатки0.Created
        If RunProj.isINITIALIZATED Then Return
        Dim Sobytie As New PropertysSobyt(Окно_распечатки0Окно_распечатки0.MyObj, e, Nothing, "Создание")


        RunProj.GetObjFromUniqName("Окно распечатки.Меню печати").Props.Focus()
        ' The icon is assigned on each Created event from the path string
        ' "data\pictures\pic2.ico".
        RunProj.GetObjFromUniqName("Окно распечатки.Окно распечатки").Props.Icon = "data\pictures\pic2.ico"


        Sobytie.Zavershit()
    End Sub

#End Region

#Region " Окно сохранения аккордов "

    Public Sub Окно_сохранения_аккордов0Окно_сохранения_аккордов0_Formclosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Окно_сохранения_аккордов0Окно_сохранения_аккордов0.FormClosing
        If RunProj.isINITIALIZATED Then Return
        Dim Sobytie As New PropertysSobyt(Окно_сохранения_аккордов0Окно_сохранения_аккордов0.MyObj, e, Nothing, "Закрытие окна")

        ' The remembered path is written to \data\path before the window is hidden. The call
        ' passes the same "по умолчанию" argument that the Created handler gives to Openfile, so
        ' saving and loading use matching arguments.
        RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Saveinfile("\data\path", RunProj.GetObjFromUniqName("Окно сохранения аккордов.Память пути").Props.Value, "по умолчанию")

        RunProj.GetObjFromUniqName("Окно сохранения аккордов.Окно сохранения аккордов").Props.Hide()
        RunProj.GetObjFromUniqName("Окно программы.Окно программы").Props.Focus()

        Sobytie.Zavershit()
    End Sub

    Public Sub Окно_сохранения_аккордов0Окно_сохранения_аккордов0_Created(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Окно_сохранения_аккордов0Окно_сохранения_аккордов0.Created
        If RunProj.isINITIALIZATED Then Return
        Dim Sobytie As New PropertysSobyt(Окно_сохранения_аккордов0Окно_сохранения_аккордов0.MyObj, e, Nothing, "Создание")


        ' On creation the value Openfile returns for \data\path is stored in "Память пути" as it
        ' is, with no check here.
        RunProj.GetObjFromUniqName("Окно сохранения аккордов.Память пути").Props.Value = RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Openfile("\data\path", "по умолчанию")


        Sobytie.Zavershit()
    End Sub

    Public Sub Окно_сохранения_аккордов0Кнопка_выбора_папки_сохранения0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Окно_сохранения_аккордов0Кнопка_выбора_папки_сохранения0.Click
        If RunProj.isINITIALIZATED Then Return
        Dim Sobytie As New PropertysSobyt(Окно_сохранения_аккордов0Кнопка_выбора_папки_сохранения0.MyObj, e, Nothing, "Клик")


        ' Showdialog runs before Wascancel is read, so the flag is read after this showing of the
        ' dialog.
        RunProj.GetObjFromUniqName("Окно сохранения аккордов.Окно папок").Props.Showdialog()

        ' Wascancel goes through returnBoolean, and Selectedpath is copied into "Память пути" only
        ' when that result is false, so a cancelled dialog keeps the previous folder. The new
        ' value is written to disk only when the window closes.
        If Not returnBoolean(RunProj.GetObjFromUniqName("Окно сохранения аккордов.Окно папок").Props.Wascancel) Then RunProj.GetObjFromUniqName("Окно сохранения аккордов.Память пути").Props.Value = RunProj.GetObjFromUniqName("Окно сохранения аккордов.Окно папок").Props.Selectedpath

        Sobytie.Zavershit()
    End Sub

#End Region

End Module
