' The program as the tests drive it: one build through its own start, on one UI thread with its own
' message loop; the tests hand their steps to that thread.
Imports System.Threading

Public Module Программа
    Private поток As Thread
    Private связь As Control

    ' Starts the program once, as Sub Main does, and waits for the main window.
    Public Sub Запустить()
        SyncLock GetType(Программа)
            If поток IsNot Nothing Then Return
            Dim готово As New ManualResetEvent(False)
            поток = New Thread(Sub()
                                   Запуск.Начать()
                                   связь = New Control()
                                   связь.CreateControl()
                                   готово.Set()
                                   Application.Run()
                               End Sub)
            поток.SetApartmentState(ApartmentState.STA)
            поток.IsBackground = True
            поток.Start()
            готово.WaitOne()
        End SyncLock
    End Sub

    Public Function UI(Of T)(ByVal f As Func(Of T)) As T
        Return DirectCast(связь.Invoke(f), T)
    End Function

    Public Sub UI(ByVal a As Action)
        связь.Invoke(a)
    End Sub

    ' Hands a step to the UI thread without waiting for it (a step that opens a modal dialog).
    Public Sub UIПозже(ByVal a As Action)
        связь.BeginInvoke(a)
    End Sub

    Public Function Э(ByVal имя As String) As Object
        Return RunProj.GetObjFromUniqName(имя)
    End Function

    Public Function Ждать(ByVal условие As Func(Of Boolean), Optional ByVal секунд As Integer = 20) As Boolean
        Dim конец As DateTime = DateTime.Now.AddSeconds(секунд)
        While DateTime.Now < конец
            If UI(условие) Then Return True
            Thread.Sleep(50)
        End While
        Return False
    End Function

    ' The program started and its main window shown, as every test but the start's needs.
    Public Sub ГлавноеОкно()
        Запустить()
        Assert.True(Ждать(Function() DirectCast(Э("Окно программы.Окно программы"), Form).Visible))
    End Sub

    ' Clicks a control or menu item as the user does.
    Public Sub Щёлкнуть(ByVal имя As String)
        UI(Sub()
               Dim o As Object = Э(имя)
               If TypeOf o Is ToolStripItem Then DirectCast(o, ToolStripItem).PerformClick() Else o.PerformClick()
           End Sub)
    End Sub
End Module

Public Module Действия
    ' Raises a control's event as the framework does, through its protected On... method.
    Public Sub Вызвать(ByVal obj As Object, ByVal метод As String, ByVal e As Object)
        UI(Sub() obj.GetType().GetMethod(метод, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(obj, {e}))
    End Sub

    ' Answers the next modal dialog: waits for it to show, then hands it to the step on the UI thread.
    Public Sub ОтветитьДиалогу(ByVal шаг As Action(Of Form))
        Dim диалог As Form = Nothing
        Assert.True(Ждать(Function()
                              диалог = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal AndAlso f.Visible)
                              Return диалог IsNot Nothing
                          End Function))
        UI(Sub() шаг(диалог))
        Assert.True(Ждать(Function() Not диалог.Visible))
    End Sub

    ' Types a file name into an open-file dialog and presses its Open button, as the user does.
    Public Sub ВыбратьФайл(ByVal диалог As Form, ByVal путь As String)
        Dim все As New List(Of Control)
        Dim собрать As Action(Of Control) = Sub(c)
                                               все.Add(c)
                                               For Each д As Control In c.Controls : собрать(д) : Next
                                           End Sub
        собрать(диалог)
        все.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = путь
        все.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()
    End Sub

    ' Types text into a text box key by key: a key whose KeyPress is handled does not appear.
    Public Sub Напечатать(ByVal имя As String, ByVal текст As String)
        Dim поле As TextBox = Э(имя)
        UI(Sub() поле.Text = "")
        For Each знак As Char In текст
            Dim e As New KeyPressEventArgs(знак)
            Вызвать(поле, "OnKeyPress", e)
            If Not e.Handled Then UI(Sub() поле.AppendText(знак))
        Next
    End Sub

    ' Clears the stock as "New chords" does.
    Public Sub НовыйСток()
        Щёлкнуть("Окно программы.Меню программы GC Новые аккорды")
    End Sub

    ' Clicks a cell of the tone table.
    Public Sub ЩёлкнутьЯчейку(ByVal строка As Integer, ByVal столбец As Integer)
        Dim т As DataGridView = Э("Окно программы.Таблица тонов")
        UI(Sub() т.CurrentCell = т.Rows(строка).Cells(столбец))
        Вызвать(т, "OnCellClick", New DataGridViewCellEventArgs(столбец, строка))
    End Sub

    Public Function Текст(ByVal имя As String) As String
        Return UI(Function() CStr(Э(имя).Props.Text))
    End Function

    Public Function Страница(ByVal имя As String) As String
        Return UI(Function() CStr(Э(имя).Props.Documenttext))
    End Function

    Public Function Файл(ByVal путь As String) As String
        Return IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, путь))
    End Function
End Module
