' Handles the window and control events of the program: a group of secondary forms share one
' closing pattern, while Окно загрузки, its Секундомер and Окно программы drive startup and the
' Таблица тонов. Control passes from the loading form's creation, which starts the stopwatch,
' through ticks that fill the progress bar, to showing the main window, whose creation loads the
' first table file. Two flags carry shared state: proj.isCLOSING turns closing requests into
' application exit, and RunProj.isINITIALIZATED makes the startup and main-window handlers return
' at once while it is True. Those handlers look controls up by "form.control" unique-name strings,
' so renaming a control means changing these strings.
Partial Module CodeAlg
    '---------------------------------------------------------------------------------------------
    '                                 Объекты
    '---------------------------------------------------------------------------------------------
    '============== Элемент: Окно загрузки
    '   Коды форм:
    '-------- Форма: Окно загрузки
    '-------- Форма: Секундомер
    '============== Элемент: Окно программы
    '   Коды форм:
    '-------- Форма: Окно программы
    '-------- Таблица: Таблица тонов
    '-------- Меню: Меню аккордов
    '-------- Пункт меню: Пункт 1
    '============== Элемент: Окно распечатки
    ' Примечание: необходимо поменять название формы на своё
    '-------- Форма: Окно распечатки
    '-------- Текстовое поле: Текст названия печати! Название формы: 'Окно распечатки'. Если название изменится - изменить код';
    Public Sub Окно_распечатки0Текст_названия_печати0_KeyPressNado(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Окно_распечатки0Текст_названия_печати0.KeyPress
        ' TextBoxAllow decides per keystroke; a True result marks the key handled, so WinForms
        ' drops the character and it never reaches the text box.
        e.Handled = TextBoxAllow(sender, e)
    End Sub
    '============== Элемент: Окно сохранения аккордов
    ' Примечание: необходимо поменять название формы на своё
    '-------- Форма: Окно сохранения аккордов
    Public Sub Окно_сохранения_аккордов0Окно_сохранения_аккордов0_DisposedEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Окно_сохранения_аккордов0Окно_сохранения_аккордов0.Disposed
        ' Disposing a form whose MainForm property passes DaOrNet ends the whole application
        ' rather than just this window.
        If DaOrNet(Окно_сохранения_аккордов0Окно_сохранения_аккордов0.Props.MainForm) = True Then
            ' The flag is set before Application.Exit because Exit raises FormClosing on every
            ' open form; with isCLOSING True those handlers take the exit branch instead of
            ' cancelling, and a single cancel would abort the exit.
            proj.isCLOSING = True
            Application.Exit()
        End If
    End Sub
    Public Sub Окно_сохранения_аккордов0Окно_сохранения_аккордов0_FormClosingNado(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Окно_сохранения_аккордов0Окно_сохранения_аккордов0.FormClosing
        ' ForbidClose is checked first: the close is cancelled and the form stays visible, even
        ' while the application is shutting down.
        If DaOrNet(Окно_сохранения_аккордов0Окно_сохранения_аккордов0.Props.ForbidClose) = True Then
            e.Cancel = True
            Exit Sub
        End If

        ' Unlike the DaOrNet test on disposal, MainForm is compared here case-insensitively with
        ' the text returned by trans("Да", …). A match hides the form and exits the application,
        ' and so does any form once proj.isCLOSING is set.
        If UCase(Окно_сохранения_аккордов0Окно_сохранения_аккордов0.Props.MainForm) = UCase(trans("Да", False, False, False, False)) Or proj.isCLOSING Then
            Окно_сохранения_аккордов0Окно_сохранения_аккордов0.Hide()
            Application.Exit()
        Else
            ' For a secondary form the close is cancelled and the form is only hidden, so the same
            ' instance and its field contents survive and can be shown again later.
            e.Cancel = True
            Окно_сохранения_аккордов0Окно_сохранения_аккордов0.Hide()
        End If
    End Sub

    '-------- Текстовое поле: Текст папки сохранения! Название формы: 'Окно сохранения аккордов'. Если название изменится - изменить код';
    Public Sub Окно_сохранения_аккордов0Текст_папки_сохранения0_KeyPressNado(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Окно_сохранения_аккордов0Текст_папки_сохранения0.KeyPress
        ' Same key filter as the other text boxes: a True from TextBoxAllow suppresses the typed
        ' character.
        e.Handled = TextBoxAllow(sender, e)
    End Sub
    '-------- Текстовое поле: Текст названия аккордов! Название формы: 'Окно сохранения аккордов'. Если название изменится - изменить код';
    Public Sub Окно_сохранения_аккордов0Текст_названия_аккордов0_KeyPressNado(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Окно_сохранения_аккордов0Текст_названия_аккордов0.KeyPress
        ' Same filter for the chord name field; changing TextBoxAllow affects every text box that
        ' calls it.
        e.Handled = TextBoxAllow(sender, e)
    End Sub
    '============== Элемент: Окно справки
    '-------- Форма: Окно справки

    Public Sub Окно_справки0Окно_справки0_DisposedEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Окно_справки0Окно_справки0.Disposed
        ' Same disposal rule as the other secondary forms: only a form flagged as main ends the
        ' application.
        If DaOrNet(Окно_справки0Окно_справки0.Props.MainForm) = True Then
            proj.isCLOSING = True
            Application.Exit()
        End If
    End Sub
    Public Sub Окно_справки0Окно_справки0_FormClosingNado(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Окно_справки0Окно_справки0.FormClosing
        If DaOrNet(Окно_справки0Окно_справки0.Props.ForbidClose) = True Then
            e.Cancel = True
            Exit Sub
        End If

        ' Same closing logic as Окно сохранения аккордов; a change to that pattern has to be
        ' repeated in each copy.
        If UCase(Окно_справки0Окно_справки0.Props.MainForm) = UCase(trans("Да", False, False, False, False)) Or proj.isCLOSING Then
            Окно_справки0Окно_справки0.Hide()
            Application.Exit()
        Else
            e.Cancel = True
            Окно_справки0Окно_справки0.Hide()
        End If
    End Sub
    '============== Элемент: Окно о программе
    '-------- Форма: Окно о программе

    Public Sub Окно_о_программе0Окно_о_программе0_DisposedEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Окно_о_программе0Окно_о_программе0.Disposed
        If DaOrNet(Окно_о_программе0Окно_о_программе0.Props.MainForm) = True Then
            proj.isCLOSING = True
            Application.Exit()
        End If
    End Sub
    Public Sub Окно_о_программе0Окно_о_программе0_FormClosingNado(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Окно_о_программе0Окно_о_программе0.FormClosing
        If DaOrNet(Окно_о_программе0Окно_о_программе0.Props.ForbidClose) = True Then
            e.Cancel = True
            Exit Sub
        End If

        If UCase(Окно_о_программе0Окно_о_программе0.Props.MainForm) = UCase(trans("Да", False, False, False, False)) Or proj.isCLOSING Then
            Окно_о_программе0Окно_о_программе0.Hide()
            Application.Exit()
        Else
            e.Cancel = True
            Окно_о_программе0Окно_о_программе0.Hide()
        End If
    End Sub
    '-------- Ссылка: Ссылка1
    Public Sub Окно_о_программе0Ссылка10_LinkClickedNado(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Окно_о_программе0Ссылка10.LinkClicked
        ' The link opens only when InternetLink passes DaOrNet; otherwise the click does nothing.
        ' GoInternetLink receives Nothing as its argument.
        If DaOrNet(Окно_о_программе0Ссылка10.Props.InternetLink) = True Then
            Окно_о_программе0Ссылка10.Props.GoInternetLink(Nothing)
        End If
    End Sub

    '============== Элемент: Окно сообщения стока
    '-------- Форма: Окно сообщения стока

    Public Sub Окно_сообщения_стока0Окно_сообщения_стока0_DisposedEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Окно_сообщения_стока0Окно_сообщения_стока0.Disposed
        ' Setting proj.isCLOSING first lets every other open form's FormClosing handler take the
        ' exit branch during Application.Exit.
        If DaOrNet(Окно_сообщения_стока0Окно_сообщения_стока0.Props.MainForm) = True Then
            proj.isCLOSING = True
            Application.Exit()
        End If
    End Sub
    Public Sub Окно_сообщения_стока0Окно_сообщения_стока0_FormClosingNado(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Окно_сообщения_стока0Окно_сообщения_стока0.FormClosing
        If DaOrNet(Окно_сообщения_стока0Окно_сообщения_стока0.Props.ForbidClose) = True Then
            e.Cancel = True
            Exit Sub
        End If

        ' ForbidClose has already been handled above, so from here the form either ends the
        ' application or is only hidden.
        If UCase(Окно_сообщения_стока0Окно_сообщения_стока0.Props.MainForm) = UCase(trans("Да", False, False, False, False)) Or proj.isCLOSING Then
            Окно_сообщения_стока0Окно_сообщения_стока0.Hide()
            Application.Exit()
        Else
            e.Cancel = True
            Окно_сообщения_стока0Окно_сообщения_стока0.Hide()
        End If
    End Sub
    '-------------------------------------- АЛГОРИТМИЗАЦИЯ СТАНДАРТНЫХ ОБЪЕКТОВ -------------------------------------
    '============== Элемент: _Полезные объекты 
    '-------- Форма: _Полезные объекты 
    Public Sub _Полезные_объекты0_Полезные_объекты0_DisposedEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles _Полезные_объекты0_Полезные_объекты0.Disposed
        If DaOrNet(_Полезные_объекты0_Полезные_объекты0.Props.MainForm) = True Then
            proj.isCLOSING = True
            Application.Exit()
        End If
    End Sub
    Public Sub _Полезные_объекты0_Полезные_объекты0_FormClosingNado(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles _Полезные_объекты0_Полезные_объекты0.FormClosing
        If DaOrNet(_Полезные_объекты0_Полезные_объекты0.Props.ForbidClose) = True Then
            e.Cancel = True
            Exit Sub
        End If

        ' The useful-objects form follows the same hide-or-exit rule, so with MainForm not set it
        ' stays alive in the background after being closed.
        If UCase(_Полезные_объекты0_Полезные_объекты0.Props.MainForm) = UCase(trans("Да", False, False, False, False)) Or proj.isCLOSING Then
            _Полезные_объекты0_Полезные_объекты0.Hide()
            Application.Exit()
        Else
            e.Cancel = True
            _Полезные_объекты0_Полезные_объекты0.Hide()
        End If
    End Sub
    '=================================== ПРОГРАММА ===================================
    '============== Элемент: Окно_загрузки
    '-------- Форма: Окно загрузки

    Public Sub Окно_загрузки0Окно_загрузки0_Created(ByVal sender As Object, ByVal e As System.EventArgs) Handles Окно_загрузки0Окно_загрузки0.Created
        ' While RunProj.isINITIALIZATED is True this handler returns before doing any work, so no
        ' event object is created and the stopwatch is not started.
        If RunProj.isINITIALIZATED = True Then
            Exit Sub
        End If

        ' The PropertysSobyt object is created with the event name before the work and closed with
        ' Zavershit after it; every program-logic handler below keeps this pairing.
        Dim Sobytie As New PropertysSobyt(Окно_загрузки0Окно_загрузки0.MyObj, e, Nothing, "Создание")
        ' Starting the stopwatch here begins the loading sequence; each later tick moves the
        ' progress bar.
        RunProj.GetObjFromUniqName("Окно загрузки.Секундомер").Props.Start()
        Sobytie.Zavershit()

    End Sub
    '-------- Секундомер: Секундомер

    Public Sub Окно_загрузки0Секундомер0_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Окно_загрузки0Секундомер0.Tick
        If RunProj.isINITIALIZATED = True Then
            Exit Sub
        End If

        Dim Sobytie As New PropertysSobyt(Окно_загрузки0Секундомер0.MyObj, e, Nothing, "Тикнул")

        ' Progress is compared as upper-cased text against "150", so the switch happens only at
        ' exactly 150. For example, 149 is raised to 150 on one tick, and the next tick stops the
        ' timer, hides this form and shows Окно программы.
        If returnBoolean(UCase(RunProj.GetObjFromUniqName("Окно загрузки.Полоса загрузки программы").Props.Value) = UCase("150")) = True Then
            ' The stopwatch is stopped before the forms swap, so no further tick raises the value
            ' past 150 or shows the main window again.
            RunProj.GetObjFromUniqName("Окно загрузки.Секундомер").Props.Stop()
            RunProj.GetObjFromUniqName("Окно загрузки.Окно загрузки").Props.Hide()
            RunProj.GetObjFromUniqName("Окно программы.Окно программы").Props.Show()

        Else
            RunProj.GetObjFromUniqName("Окно загрузки.Полоса загрузки программы").Props.Value = ToDouble(RunProj.GetObjFromUniqName("Окно загрузки.Полоса загрузки программы").Props.Value) + 1
        End If
        Sobytie.Zavershit()

    End Sub
    '============== Элемент: Окно_программы
    '-------- Форма: Окно программы

    Public Sub Окно_программы0Окно_программы0_Created(ByVal sender As Object, ByVal e As System.EventArgs) Handles Окно_программы0Окно_программы0.Created
        If RunProj.isINITIALIZATED = True Then
            Exit Sub
        End If

        Dim Sobytie As New PropertysSobyt(Окно_программы0Окно_программы0.MyObj, e, Nothing, "Создание")
        ' Centres the menu horizontally inside its panel, and integer division drops any half
        ' pixel. For example, a panel 500 wide and a menu 301 wide give X = 199 \ 2 = 99.
        RunProj.GetObjFromUniqName("Окно программы.Меню аккордов").Props.X = (ToDouble(RunProj.GetObjFromUniqName("Окно программы.Панель аккордов").Props.Width) - ToDouble(RunProj.GetObjFromUniqName("Окно программы.Меню аккордов").Props.Width)) \ 2
        ' Same centring for the tone table within its panel.
        RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.X = (ToDouble(RunProj.GetObjFromUniqName("Окно программы.Панель тонов аккордов").Props.Width) - ToDouble(RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Width)) \ 2
        ' The table rows are filled from the file data\base\A\000, opened through _Файлы и папки
        ' with "по умолчанию" as the second argument; the path is relative to the working
        ' directory.
        RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Rows = RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Openfile("data\base\A\000", "по умолчанию")
        ' The remembered folder must match the folder of the loaded file, because the cell-click
        ' handler puts it in front of every cell address.
        RunProj.GetObjFromUniqName("Окно программы.Память каталога").Props.Value = "data\base\A\"
        ' The two side panels each take a third of the window width, e.g. 900 → 300 each; the
        ' size-change handler repeats this so the ratio holds after resizing.
        RunProj.GetObjFromUniqName("Окно программы.Панель 1 звучания").Props.Width = ToDouble(RunProj.GetObjFromUniqName("Окно программы.Окно программы").Props.Width) / 3
        RunProj.GetObjFromUniqName("Окно программы.Панель 3 звучания").Props.Width = ToDouble(RunProj.GetObjFromUniqName("Окно программы.Окно программы").Props.Width) / 3
        Sobytie.Zavershit()

    End Sub
    Public Sub Окно_программы0Окно_программы0_Sizechanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Окно_программы0Окно_программы0.SizeChanged
        If RunProj.isINITIALIZATED = True Then
            Exit Sub
        End If
        Dim Sobytie As New PropertysSobyt(Окно_программы0Окно_программы0.MyObj, e, Nothing, "Изменились размеры")
        ' Recomputes the thirds on every resize; without this the panels keep the widths set at
        ' creation.
        RunProj.GetObjFromUniqName("Окно программы.Панель 1 звучания").Props.Width = ToDouble(RunProj.GetObjFromUniqName("Окно программы.Окно программы").Props.Width) / 3
        RunProj.GetObjFromUniqName("Окно программы.Панель 3 звучания").Props.Width = ToDouble(RunProj.GetObjFromUniqName("Окно программы.Окно программы").Props.Width) / 3
        Sobytie.Zavershit()
    End Sub

    Public Sub Окно_программы0Окно_программы0_Formclosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Окно_программы0Окно_программы0.FormClosing
        If RunProj.isINITIALIZATED = True Then
            Exit Sub
        End If
        ' The End statement below stops the whole process at once instead of going through
        ' Application.Exit, so other forms' FormClosing handlers are not raised and nothing after
        ' End in this handler runs.
        Dim Sobytie As New PropertysSobyt(Окно_программы0Окно_программы0.MyObj, e, Nothing, "Закрытие окна")
        End
        Sobytie.Zavershit()
    End Sub
    '============== Таблица: Таблица тонов
    '-------- Таблица: Таблица тонов

    Public Sub Окно_программы0Таблица_тонов0_Cellclick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Окно_программы0Таблица_тонов0.CellClick
        If RunProj.isINITIALIZATED = True Then
            Exit Sub
        End If
        Dim Sobytie As New PropertysSobyt(Окно_программы0Таблица_тонов0.MyObj, e, Nothing, "Клик по ячейке")
        ' The address is plain string concatenation of the remembered folder, the selected row and
        ' the selected column. If they yield 2 and 3, "data\base\A\" becomes "data\base\A\23",
        ' with no separator between row and column.
        RunProj.GetObjFromUniqName("Окно программы.Адрес ячейки").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Память каталога").Props.Value & RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selectedrows & RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selectedcolumns
        Sobytie.Zavershit()
    End Sub
    '============== Меню: Меню аккордов
    '-------- Пункт меню: Пункт 1
    Public Sub Окно_программы0Меню_аккордов_Пункт10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Окно_программы0Меню_аккордов_Пункт10.Click
        If RunProj.isINITIALIZATED = True Then
            Exit Sub
        End If
        Dim Sobytie As New PropertysSobyt(Окно_программы0Меню_аккордов_Пункт10.MyObj, e, Nothing, "Клик")
        ' Reloads the tone table from \data\base\A\000. The next line resets the remembered folder
        ' to data\base\A\, so later cell addresses start from that folder.
        RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Rows = RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Openfile("\data\base\A\000", "по умолчанию")
        RunProj.GetObjFromUniqName("Окно программы.Память каталога").Props.Value = "data\base\A\"
        Sobytie.Zavershit()
    End Sub


End Module
