' Menu click handlers that point the tone table at a different folder under data\base, plus one
' handler that rebuilds a cell-address text when the remembered folder changes. Each menu handler
' reads the file 000 from its folder through the files-and-folders helper object. It puts the
' result into the tone table's Rows and then stores the folder path in the catalog-memory object.
' The change handler joins that stored folder with the table's selected row and column values.
' Every object is found at run time by its unique dotted name, so these strings must match the
' project's object names exactly.
Option Explicit On
Option Strict Off

Partial Module CodeAlg

	''' <summary>
	''' Loads the B(A_diez) folder. Each later menu handler in this module repeats the same three
	''' steps and differs only in the folder name. A new entry therefore needs the same folder
	''' written twice: once in the Openfile argument and once in the stored value.
	''' </summary>
	Public Sub Окно_программы0Меню_аккордов_Пункт20_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Окно_программы0Меню_аккордов_Пункт20.Click
		' While RunProj.isINITIALIZATED is true the handler returns at once. The check comes
		' before the event object is built, so this exit leaves nothing that needs Zavershit.
		If peremens.RunProj.isINITIALIZATED Then Exit Sub
		' The event object gets the menu item's MyObj, the event arguments, no third value and the
		' event name "Клик". Zavershit at the end of the handler closes it, so any early exit
		' added after this line should still reach that call.
		Dim СобытиеОкно_программы0Меню_аккордов_Пункт20_Click As New PropertysSobyt(Окно_программы0Меню_аккордов_Пункт20.MyObj, e, Nothing, "Клик")
		'Объявления событийной процедуры:
		peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Rows = peremens.RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Openfile("\data\base\B(A_diez)\000", "по умолчанию")
		' This runs after Rows is assigned, so anything reacting to the new Value, such as the
		' change handler at the end of this module, sees the table already filled from this
		' folder. The Openfile argument starts with a backslash, but the stored path does not. The
		' stored path keeps its trailing backslash, so row and column values can be appended
		' straight after it.
		peremens.RunProj.GetObjFromUniqName("Окно программы.Память каталога").Props.Value = "data\base\B(A_diez)\"
		СобытиеОкно_программы0Меню_аккордов_Пункт20_Click.Zavershit()
	End Sub

	''' <summary>
	''' Same steps for the C folder; the table is replaced, not merged, on every click.
	''' </summary>
	Public Sub Окно_программы0Меню_аккордов_Пункт30_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Окно_программы0Меню_аккордов_Пункт30.Click
		If peremens.RunProj.isINITIALIZATED Then Exit Sub
		Dim СобытиеОкно_программы0Меню_аккордов_Пункт30_Click As New PropertysSobyt(Окно_программы0Меню_аккордов_Пункт30.MyObj, e, Nothing, "Клик")
		'Объявления событийной процедуры:
		peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Rows = peremens.RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Openfile("\data\base\C\000", "по умолчанию")
		' Only the folder differs between handlers. The "по умолчанию" argument to Openfile is
		' identical in all of them.
		peremens.RunProj.GetObjFromUniqName("Окно программы.Память каталога").Props.Value = "data\base\C\"
		СобытиеОкно_программы0Меню_аккордов_Пункт30_Click.Zavershit()
	End Sub

	''' <summary>
	''' Folder names with a suffix use an underscore, as in C_diez; the path text must match the
	''' folder on disk character for character.
	''' </summary>
	Public Sub Окно_программы0Меню_аккордов_Пункт40_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Окно_программы0Меню_аккордов_Пункт40.Click
		If peremens.RunProj.isINITIALIZATED Then Exit Sub
		Dim СобытиеОкно_программы0Меню_аккордов_Пункт40_Click As New PropertysSobyt(Окно_программы0Меню_аккордов_Пункт40.MyObj, e, Nothing, "Клик")
		'Объявления событийной процедуры:
		peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Rows = peremens.RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Openfile("\data\base\C_diez\000", "по умолчанию")
		peremens.RunProj.GetObjFromUniqName("Окно программы.Память каталога").Props.Value = "data\base\C_diez\"
		СобытиеОкно_программы0Меню_аккордов_Пункт40_Click.Zavershit()
	End Sub

	''' <summary>
	''' Same steps for the D folder.
	''' </summary>
	Public Sub Окно_программы0Меню_аккордов_Пункт50_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Окно_программы0Меню_аккордов_Пункт50.Click
		If peremens.RunProj.isINITIALIZATED Then Exit Sub
		Dim СобытиеОкно_программы0Меню_аккордов_Пункт50_Click As New PropertysSobyt(Окно_программы0Меню_аккордов_Пункт50.MyObj, e, Nothing, "Клик")
		'Объявления событийной процедуры:
		peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Rows = peremens.RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Openfile("\data\base\D\000", "по умолчанию")
		peremens.RunProj.GetObjFromUniqName("Окно программы.Память каталога").Props.Value = "data\base\D\"
		СобытиеОкно_программы0Меню_аккордов_Пункт50_Click.Zavershit()
	End Sub

	''' <summary>
	''' Same steps for the D_diez folder, with the same underscore form as C_diez.
	''' </summary>
	Public Sub Окно_программы0Меню_аккордов_Пункт60_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Окно_программы0Меню_аккордов_Пункт60.Click
		If peremens.RunProj.isINITIALIZATED Then Exit Sub
		Dim СобытиеОкно_программы0Меню_аккордов_Пункт60_Click As New PropertysSobyt(Окно_программы0Меню_аккордов_Пункт60.MyObj, e, Nothing, "Клик")
		'Объявления событийной процедуры:
		peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Rows = peremens.RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Openfile("\data\base\D_diez\000", "по умолчанию")
		peremens.RunProj.GetObjFromUniqName("Окно программы.Память каталога").Props.Value = "data\base\D_diez\"
		СобытиеОкно_программы0Меню_аккордов_Пункт60_Click.Zavershit()
	End Sub

	''' <summary>
	''' Same steps for the E folder.
	''' </summary>
	Public Sub Окно_программы0Меню_аккордов_Пункт70_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Окно_программы0Меню_аккордов_Пункт70.Click
		If peremens.RunProj.isINITIALIZATED Then Exit Sub
		Dim СобытиеОкно_программы0Меню_аккордов_Пункт70_Click As New PropertysSobyt(Окно_программы0Меню_аккордов_Пункт70.MyObj, e, Nothing, "Клик")
		'Объявления событийной процедуры:
		peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Rows = peremens.RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Openfile("\data\base\E\000", "по умолчанию")
		peremens.RunProj.GetObjFromUniqName("Окно программы.Память каталога").Props.Value = "data\base\E\"
		СобытиеОкно_программы0Меню_аккордов_Пункт70_Click.Zavershit()
	End Sub

	''' <summary>
	''' Same steps for the F folder.
	''' </summary>
	Public Sub Окно_программы0Меню_аккордов_Пункт80_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Окно_программы0Меню_аккордов_Пункт80.Click
		If peremens.RunProj.isINITIALIZATED Then Exit Sub
		Dim СобытиеОкно_программы0Меню_аккордов_Пункт80_Click As New PropertysSobyt(Окно_программы0Меню_аккордов_Пункт80.MyObj, e, Nothing, "Клик")
		'Объявления событийной процедуры:
		peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Rows = peremens.RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Openfile("\data\base\F\000", "по умолчанию")
		peremens.RunProj.GetObjFromUniqName("Окно программы.Память каталога").Props.Value = "data\base\F\"
		СобытиеОкно_программы0Меню_аккордов_Пункт80_Click.Zavershit()
	End Sub

	''' <summary>
	''' Same steps for the F_diez folder.
	''' </summary>
	Public Sub Окно_программы0Меню_аккордов_Пункт90_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Окно_программы0Меню_аккордов_Пункт90.Click
		If peremens.RunProj.isINITIALIZATED Then Exit Sub
		Dim СобытиеОкно_программы0Меню_аккордов_Пункт90_Click As New PropertysSobyt(Окно_программы0Меню_аккордов_Пункт90.MyObj, e, Nothing, "Клик")
		'Объявления событийной процедуры:
		peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Rows = peremens.RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Openfile("\data\base\F_diez\000", "по умолчанию")
		peremens.RunProj.GetObjFromUniqName("Окно программы.Память каталога").Props.Value = "data\base\F_diez\"
		СобытиеОкно_программы0Меню_аккордов_Пункт90_Click.Zavershit()
	End Sub

	''' <summary>
	''' Same steps for the G folder.
	''' </summary>
	Public Sub Окно_программы0Меню_аккордов_Пункт100_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Окно_программы0Меню_аккордов_Пункт100.Click
		If peremens.RunProj.isINITIALIZATED Then Exit Sub
		Dim СобытиеОкно_программы0Меню_аккордов_Пункт100_Click As New PropertysSobyt(Окно_программы0Меню_аккордов_Пункт100.MyObj, e, Nothing, "Клик")
		'Объявления событийной процедуры:
		peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Rows = peremens.RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Openfile("\data\base\G\000", "по умолчанию")
		peremens.RunProj.GetObjFromUniqName("Окно программы.Память каталога").Props.Value = "data\base\G\"
		СобытиеОкно_программы0Меню_аккордов_Пункт100_Click.Zavershit()
	End Sub

	''' <summary>
	''' Same steps for the G_diez folder.
	''' </summary>
	Public Sub Окно_программы0Меню_аккордов_Пункт110_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Окно_программы0Меню_аккордов_Пункт110.Click
		If peremens.RunProj.isINITIALIZATED Then Exit Sub
		Dim СобытиеОкно_программы0Меню_аккордов_Пункт110_Click As New PropertysSobyt(Окно_программы0Меню_аккордов_Пункт110.MyObj, e, Nothing, "Клик")
		'Объявления событийной процедуры:
		peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Rows = peremens.RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Openfile("\data\base\G_diez\000", "по умолчанию")
		peremens.RunProj.GetObjFromUniqName("Окно программы.Память каталога").Props.Value = "data\base\G_diez\"
		СобытиеОкно_программы0Меню_аккордов_Пункт110_Click.Zavershit()
	End Sub

	''' <summary>
	''' Same steps for the H folder, the last menu entry handled in this module.
	''' </summary>
	Public Sub Окно_программы0Меню_аккордов_Пункт120_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Окно_программы0Меню_аккордов_Пункт120.Click
		If peremens.RunProj.isINITIALIZATED Then Exit Sub
		Dim СобытиеОкно_программы0Меню_аккордов_Пункт120_Click As New PropertysSobyt(Окно_программы0Меню_аккордов_Пункт120.MyObj, e, Nothing, "Клик")
		'Объявления событийной процедуры:
		peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Rows = peremens.RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Openfile("\data\base\H\000", "по умолчанию")
		peremens.RunProj.GetObjFromUniqName("Окно программы.Память каталога").Props.Value = "data\base\H\"
		СобытиеОкно_программы0Меню_аккордов_Пункт120_Click.Zavershit()
	End Sub

	''' <summary>
	''' Handles the catalog memory's ChangedValue event. In this module the menu handlers above are
	''' the only code that writes that Value. It shares their initialization guard and event-object
	''' pairing, here with the event name "Изменилось значение".
	''' </summary>
	Public Sub Окно_программы0Память_каталога0_Changedvalue(ByVal sender As Object, ByVal e As System.EventArgs) Handles Окно_программы0Память_каталога0.ChangedValue
		If peremens.RunProj.isINITIALIZATED Then Exit Sub
		' The next line builds the address text. With Option Strict Off the & operator turns each
		' part into text. For example, a stored folder of "data\base\C\" with selected rows 2 and
		' selected columns 5 gives "data\base\C\25". No separator is placed between the row and
		' column parts.
		Dim СобытиеОкно_программы0Память_каталога0_Changedvalue As New PropertysSobyt(Окно_программы0Память_каталога0.MyObj, e, Nothing, "Изменилось значение")
		'Объявления событийной процедуры:
		peremens.RunProj.GetObjFromUniqName("Окно программы.Адрес ячейки").Props.Text = peremens.RunProj.GetObjFromUniqName("Окно программы.Память каталога").Props.Value & peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selectedrows & peremens.RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selectedcolumns
		СобытиеОкно_программы0Память_каталога0_Changedvalue.Zavershit()
	End Sub

End Module
