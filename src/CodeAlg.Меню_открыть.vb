' Handles the open command of the program's menu. It points the chord-opening dialog at a starting
' folder and shows it. When the user confirms, it loads the chosen file into the state table and
' copies that table into twelve groups of controls. Every control is reached by a dotted unique
' name through RunProj.GetObjFromUniqName, so a misspelt or renamed name is not caught at compile
' time. The order matters: the dialog is shown before its Wascancel and Filename are read, and
' Opentable runs before any Itemvalue read. Option Strict Off lets the late-bound Props members
' and Itemvalue results be assigned to Visible, Text and Documenttext without explicit conversion.
Option Strict Off
Option Explicit On

Partial Module CodeAlg
	
	''' <summary>
	''' Runs on each click of the menu item. sender is not used, and e is only passed into the
	''' PropertysSobyt event record.
	''' </summary>
	Public Sub Окно_программы0Меню_программы_GC_Открыть0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Окно_программы0Меню_программы_GC_Открыть0.Click
		' While RunProj.isINITIALIZATED is true the click is ignored. No Sobytie is created, so
		' Zavershit is not called on that path either.
		If RunProj.isINITIALIZATED Then Exit Sub
		' Every path that creates Sobytie ends at Zavershit below. An Exit Sub added after this line
		' would skip that call.
		Dim Sobytie As New PropertysSobyt(Окно_программы0Меню_программы_GC_Открыть0.MyObj, e, Nothing, "Клик")
		' The starting folder is the result of Openfile on the files-and-folders helper, called
		' with a path argument and the value "по умолчанию". It is set before Showdialog so the
		' dialog opens in that folder.
		RunProj.GetObjFromUniqName("Окно программы.Окно открытия аккордов").Props.Initialdirectory = RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Openfile("\data\path", "по умолчанию")
		' Wascancel and Filename are read only after this call, so they describe this showing of
		' the dialog.
		RunProj.GetObjFromUniqName("Окно программы.Окно открытия аккордов").Props.Showdialog()
		' returnBoolean turns the Wascancel value into a Boolean. On cancel nothing is loaded, so
		' the previous table and control contents stay as they were, and only the main window gets
		' focus back.
		If returnBoolean(RunProj.GetObjFromUniqName("Окно программы.Окно открытия аккордов").Props.Wascancel) Then
			RunProj.GetObjFromUniqName("Окно программы.Окно программы").Props.Focus()
		Else
			' Opentable fills the state table from the chosen file. Every read below takes its
			' value from that table, so this call must stay first in the branch.
			RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Opentable(RunProj.GetObjFromUniqName("Окно программы.Окно открытия аккордов").Props.Filename)
			' The title is the file name with its last four characters removed. Substring starts
			' at position 1 and takes Charslength minus 4 characters. For example, a 10-character
			' name such as chords.txt gives length 6, so the title ends in chords. The file name
			' is fetched twice, once for the text and once for its length.
			RunProj.GetObjFromUniqName("Окно программы.Окно программы").Props.Text = " Guitar Chords Library - " & RunProj.GetObjFromUniqName("_Полезные объекты._Текст").Props.Substring(RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Getfilename(RunProj.GetObjFromUniqName("Окно программы.Окно открытия аккордов").Props.Filename), 1, ToDouble(RunProj.GetObjFromUniqName("_Полезные объекты._Текст").Props.Charslength(RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Getfilename(RunProj.GetObjFromUniqName("Окно программы.Окно открытия аккордов").Props.Filename))) - 4)
			' The print window's title text gets the same trimmed name, computed again by the same
			' expression. A change to the trimming rule has to be repeated here.
			RunProj.GetObjFromUniqName("Окно распечатки.Текст названия печати").Props.Text = RunProj.GetObjFromUniqName("_Полезные объекты._Текст").Props.Substring(RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Getfilename(RunProj.GetObjFromUniqName("Окно программы.Окно открытия аккордов").Props.Filename), 1, ToDouble(RunProj.GetObjFromUniqName("_Полезные объекты._Текст").Props.Charslength(RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Getfilename(RunProj.GetObjFromUniqName("Окно программы.Окно открытия аккордов").Props.Filename))) - 4)
			' Row 0 of the state table holds visibility for the twelve panels. The column index is
			' the panel number minus 1, so column 0 drives panel 1 and column 11 drives panel 12.
			' Each value is converted to Boolean by late binding.
			RunProj.GetObjFromUniqName("Окно программы.Панель стока 1").Props.Visible = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 0)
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
			RunProj.GetObjFromUniqName("Окно программы.Панель стока 12").Props.Visible = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 11)
			' Row 1 holds the display names, using the same column-to-number mapping as row 0.
			RunProj.GetObjFromUniqName("Окно программы.Название стока 1").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(1, 0)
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
			' Row 2 holds the content for each browser's Documenttext, again using column n minus
			' 1 for browser n. Each of the twelve groups reads the same column in rows 0, 1 and 2,
			' so adding another group means a new column and three new assignments.
			RunProj.GetObjFromUniqName("Окно программы.Браузер стока 1").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(2, 0)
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
			RunProj.GetObjFromUniqName("Окно программы.Браузер стока 12").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(2, 11)
		End If
		Sobytie.Zavershit()
	End Sub
	
End Module
