' Handles a click on the object Окно_программы0В_сток_20 by filling the first free slot among
' twelve panel groups named "Панель стока 1" to "Панель стока 12" in the window "Окно программы".
' Every control is reached by its unique name through RunProj.GetObjFromUniqName, and its
' properties are read and written as strings such as "Да" and "Нет". A slot counts as free when
' its panel's Visible string equals "Нет" ignoring case. The first free panel is made visible, and
' its title and browser take the selection of "Таблица тонов" and the text of "Текст 2 звучания".
' When no slot is free, the main window is disabled and the window "Окно сообщения стока" is
' shown.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data.OleDb
Imports System.Convert
Imports System.Drawing.Drawing2D
Imports System.Drawing.Image
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports System.Security.Cryptography

Partial Module CodeAlg
    ''' <summary>
    ''' The handler runs at most one branch per click, so each click opens at most one new panel,
    ''' and the panels fill strictly in the order 1 to 12.
    ''' </summary>
    Public Sub Окно_программы0В_сток_20_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Окно_программы0В_сток_20.Click
        ' The handler does nothing while RunProj.isINITIALIZATED is true, so clicks raised during
        ' that phase neither touch any panel nor create the PropertysSobyt object below.
        If RunProj.isINITIALIZATED Then Exit Sub
        ' The object is built from the clicked object's MyObj, the event arguments and the event
        ' name "Клик", and is closed with Zavershit at the end of the handler.
        Dim psob As New PropertysSobyt(Окно_программы0В_сток_20.MyObj, e, Nothing, "Клик")
        ' Both sides are upper-cased before comparing, so "нет", "Нет" and "НЕТ" all mark the
        ' panel as free. For example, if panels 1 and 2 read "Да" and panel 3 reads "нет", this
        ' test and the next one fail, the third one passes, and only slot 3 is filled.
        If returnBoolean(UCase(RunProj.GetObjFromUniqName("Окно программы.Панель стока 1").Props.Visible) = UCase("Нет")) Then
            RunProj.GetObjFromUniqName("Окно программы.Панель стока 1").Props.Visible = "Да"
            ' The title of slot 1 takes the string in Selecteditemsvalue of "Таблица тонов" at the
            ' moment of the click. Later changes to that selection do not update an already opened
            ' slot.
            RunProj.GetObjFromUniqName("Окно программы.Название стока 1").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selecteditemsvalue
            ' The browser's DocumentText is set from the plain Text of "Текст 2 звучания", so that
            ' text is loaded into the browser as its document content.
            RunProj.GetObjFromUniqName("Окно программы.Браузер стока 1").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Текст 2 звучания").Props.Text
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("Окно программы.Панель стока 2").Props.Visible) = UCase("Нет")) Then
            RunProj.GetObjFromUniqName("Окно программы.Панель стока 2").Props.Visible = "Да"
            RunProj.GetObjFromUniqName("Окно программы.Название стока 2").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selecteditemsvalue
            RunProj.GetObjFromUniqName("Окно программы.Браузер стока 2").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Текст 2 звучания").Props.Text
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("Окно программы.Панель стока 3").Props.Visible) = UCase("Нет")) Then
            RunProj.GetObjFromUniqName("Окно программы.Панель стока 3").Props.Visible = "Да"
            RunProj.GetObjFromUniqName("Окно программы.Название стока 3").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selecteditemsvalue
            RunProj.GetObjFromUniqName("Окно программы.Браузер стока 3").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Текст 2 звучания").Props.Text
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("Окно программы.Панель стока 4").Props.Visible) = UCase("Нет")) Then
            RunProj.GetObjFromUniqName("Окно программы.Панель стока 4").Props.Visible = "Да"
            RunProj.GetObjFromUniqName("Окно программы.Название стока 4").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selecteditemsvalue
            RunProj.GetObjFromUniqName("Окно программы.Браузер стока 4").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Текст 2 звучания").Props.Text
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("Окно программы.Панель стока 5").Props.Visible) = UCase("Нет")) Then
            RunProj.GetObjFromUniqName("Окно программы.Панель стока 5").Props.Visible = "Да"
            RunProj.GetObjFromUniqName("Окно программы.Название стока 5").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selecteditemsvalue
            RunProj.GetObjFromUniqName("Окно программы.Браузер стока 5").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Текст 2 звучания").Props.Text
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("Окно программы.Панель стока 6").Props.Visible) = UCase("Нет")) Then
            RunProj.GetObjFromUniqName("Окно программы.Панель стока 6").Props.Visible = "Да"
            RunProj.GetObjFromUniqName("Окно программы.Название стока 6").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selecteditemsvalue
            RunProj.GetObjFromUniqName("Окно программы.Браузер стока 6").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Текст 2 звучания").Props.Text
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("Окно программы.Панель стока 7").Props.Visible) = UCase("Нет")) Then
            RunProj.GetObjFromUniqName("Окно программы.Панель стока 7").Props.Visible = "Да"
            RunProj.GetObjFromUniqName("Окно программы.Название стока 7").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selecteditemsvalue
            RunProj.GetObjFromUniqName("Окно программы.Браузер стока 7").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Текст 2 звучания").Props.Text
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("Окно программы.Панель стока 8").Props.Visible) = UCase("Нет")) Then
            RunProj.GetObjFromUniqName("Окно программы.Панель стока 8").Props.Visible = "Да"
            RunProj.GetObjFromUniqName("Окно программы.Название стока 8").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selecteditemsvalue
            RunProj.GetObjFromUniqName("Окно программы.Браузер стока 8").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Текст 2 звучания").Props.Text
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("Окно программы.Панель стока 9").Props.Visible) = UCase("Нет")) Then
            RunProj.GetObjFromUniqName("Окно программы.Панель стока 9").Props.Visible = "Да"
            RunProj.GetObjFromUniqName("Окно программы.Название стока 9").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selecteditemsvalue
            RunProj.GetObjFromUniqName("Окно программы.Браузер стока 9").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Текст 2 звучания").Props.Text
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("Окно программы.Панель стока 10").Props.Visible) = UCase("Нет")) Then
            RunProj.GetObjFromUniqName("Окно программы.Панель стока 10").Props.Visible = "Да"
            RunProj.GetObjFromUniqName("Окно программы.Название стока 10").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selecteditemsvalue
            RunProj.GetObjFromUniqName("Окно программы.Браузер стока 10").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Текст 2 звучания").Props.Text
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("Окно программы.Панель стока 11").Props.Visible) = UCase("Нет")) Then
            RunProj.GetObjFromUniqName("Окно программы.Панель стока 11").Props.Visible = "Да"
            RunProj.GetObjFromUniqName("Окно программы.Название стока 11").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selecteditemsvalue
            RunProj.GetObjFromUniqName("Окно программы.Браузер стока 11").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Текст 2 звучания").Props.Text
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("Окно программы.Панель стока 12").Props.Visible) = UCase("Нет")) Then
            RunProj.GetObjFromUniqName("Окно программы.Панель стока 12").Props.Visible = "Да"
            RunProj.GetObjFromUniqName("Окно программы.Название стока 12").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Таблица тонов").Props.Selecteditemsvalue
            RunProj.GetObjFromUniqName("Окно программы.Браузер стока 12").Props.Documenttext = RunProj.GetObjFromUniqName("Окно программы.Текст 2 звучания").Props.Text
        Else
            ' Setting Enabled to "Нет" on "Окно программы" blocks the main window, and nothing in
            ' this handler sets it back.
            RunProj.GetObjFromUniqName("Окно программы.Окно программы").Props.Enabled = "Нет"
            ' Show is called through Props of the message window, right after the main window has
            ' been disabled.
            RunProj.GetObjFromUniqName("Окно сообщения стока.Окно сообщения стока").Props.Show()
        End If
        ' Zavershit is called on every path that passes the initialization check, whether a slot
        ' was filled or the message window was shown.
        psob.Zavershit()
    End Sub
End Module
