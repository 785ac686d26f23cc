' Mirrors the state of panels 4 and 5 into the shared status table "Таблица состояния стока" and
' into the print window. Row 0 holds visibility, row 1 the panel's name and row 2 the browser's
' document text. The column is the panel number minus one. Every handler follows the same order:
' return early while RunProj.isINITIALIZATED is True, open a PropertysSobyt for the event, update
' the target properties, then call Zavershit. The close buttons only reset their own panel's
' properties.
Partial Module CodeAlg

Public Sub Окно_программы0Панель_стока_40_Visiblechanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Окно_программы0Панель_стока_40.VisibleChanged
	' While RunProj.isINITIALIZATED is True the handler does nothing, so property changes made in
	' that state are not copied to the status table or the print window.
	If RunProj.isINITIALIZATED = True Then Exit Sub
	
	' PSob is opened before any work and closed by Zavershit at the end, and its string names the
	' event kind; keep that pairing when adding steps between them.
	Dim PSob As PropertysSobyt = New PropertysSobyt(Окно_программы0Панель_стока_40.MyObj, e, Nothing, "Изменилась видимость")
	
' Visibility is held as text, and UCase on both sides makes the test ignore case. Any value other
' than "Да" falls to the Else branch and is recorded as "Нет".
If returnBoolean(UCase(RunProj.GetObjFromUniqName("Окно программы.Панель стока 4").Props.Visible) = UCase("Да")) Then
					' Row 0 holds visibility, and the column is the panel number minus one, so
					' panel 4 writes column 3.
					RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 3) = ("Да")
	
					' The print window's picture follows the same flag, so the printout shows only
					' the pictures of open panels.
					RunProj.GetObjFromUniqName("Окно распечатки.Рисунок4").Props.Visible = ("Да")
	Else
					RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 3) = ("Нет")
	
					RunProj.GetObjFromUniqName("Окно распечатки.Рисунок4").Props.Visible = ("Нет")
	End If
	PSob.Zavershit()
End Sub

Public Sub Окно_программы0Название_стока_40_Textchanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Окно_программы0Название_стока_40.TextChanged
	If RunProj.isINITIALIZATED = True Then Exit Sub
	
	Dim PSob As PropertysSobyt = New PropertysSobyt(Окно_программы0Название_стока_40.MyObj, e, Nothing, "Изменение текста")
	
	' Row 1, column 3 gets the whole current name text on every change, including an empty string.
	RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(1, 3) = (RunProj.GetObjFromUniqName("Окно программы.Название стока 4").Props.Text)
	PSob.Zavershit()
End Sub
Public Sub Окно_программы0Браузер_стока_40_Navigated(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles Окно_программы0Браузер_стока_40.Navigated
	If RunProj.isINITIALIZATED = True Then Exit Sub
	
	Dim PSob As PropertysSobyt = New PropertysSobyt(Окно_программы0Браузер_стока_40.MyObj, e, Nothing, "Перешел по ссылке")
	
	' Row 2 stores the browser's document text after each navigation and replaces the previous
	' value.
	RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(2, 3) = (RunProj.GetObjFromUniqName("Окно программы.Браузер стока 4").Props.Documenttext)
	PSob.Zavershit()
End Sub
Public Sub Окно_программы0Закрыть_сток_40_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Окно_программы0Закрыть_сток_40.Click
	If RunProj.isINITIALIZATED = True Then Exit Sub
	
	Dim PSob As PropertysSobyt = New PropertysSobyt(Окно_программы0Закрыть_сток_40.MyObj, e, Nothing, "Клик")
	
	' Only the panel and its name are reset here; this handler writes nothing to the status table
	' itself.
	RunProj.GetObjFromUniqName("Окно программы.Панель стока 4").Props.Visible = ("Нет")
	RunProj.GetObjFromUniqName("Окно программы.Название стока 4").Props.Text = ("")
	PSob.Zavershit()
End Sub

Public Sub Окно_программы0Панель_стока_50_Visiblechanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Окно_программы0Панель_стока_50.VisibleChanged
	If RunProj.isINITIALIZATED = True Then Exit Sub
	
	Dim PSob As PropertysSobyt = New PropertysSobyt(Окно_программы0Панель_стока_50.MyObj, e, Nothing, "Изменилась видимость")
	
If returnBoolean(UCase(RunProj.GetObjFromUniqName("Окно программы.Панель стока 5").Props.Visible) = UCase("Да")) Then
					' Same logic as panel 4, shifted one column: panel 5 uses column 4 and
					' "Рисунок5".
					RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 4) = ("Да")
	
					RunProj.GetObjFromUniqName("Окно распечатки.Рисунок5").Props.Visible = ("Да")
	Else
					RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(0, 4) = ("Нет")
	
					RunProj.GetObjFromUniqName("Окно распечатки.Рисунок5").Props.Visible = ("Нет")
	End If
	PSob.Zavershit()
End Sub

Public Sub Окно_программы0Название_стока_50_Textchanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Окно_программы0Название_стока_50.TextChanged
	If RunProj.isINITIALIZATED = True Then Exit Sub
	
	Dim PSob As PropertysSobyt = New PropertysSobyt(Окно_программы0Название_стока_50.MyObj, e, Nothing, "Изменение текста")
	
	RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(1, 4) = (RunProj.GetObjFromUniqName("Окно программы.Название стока 5").Props.Text)
	PSob.Zavershit()
End Sub
Public Sub Окно_программы0Браузер_стока_50_Navigated(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles Окно_программы0Браузер_стока_50.Navigated
	If RunProj.isINITIALIZATED = True Then Exit Sub
	
	Dim PSob As PropertysSobyt = New PropertysSobyt(Окно_программы0Браузер_стока_50.MyObj, e, Nothing, "Перешел по ссылке")
	
	' Row 2, column 4 takes the document text of "Браузер стока 5".
	RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Itemvalue(2, 4) = (RunProj.GetObjFromUniqName("Окно программы.Браузер стока 5").Props.Documenttext)
	PSob.Zavershit()
End Sub
Public Sub Окно_программы0Закрыть_сток_50_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Окно_программы0Закрыть_сток_50.Click
	If RunProj.isINITIALIZATED = True Then Exit Sub
	
	Dim PSob As PropertysSobyt = New PropertysSobyt(Окно_программы0Закрыть_сток_50.MyObj, e, Nothing, "Клик")
	
	' The close button for panel 5 hides it and clears its name, as for panel 4.
	RunProj.GetObjFromUniqName("Окно программы.Панель стока 5").Props.Visible = ("Нет")
	RunProj.GetObjFromUniqName("Окно программы.Название стока 5").Props.Text = ("")
	PSob.Zavershit()
End Sub

End Module
