' The program as the tests drive it: one build through its own start, on one UI thread with its own
' message loop; the tests hand their steps to that thread.
Imports System.Threading

Public Module Программа
    Private поток As Thread
    Private связь As Control

    ' Starts the program once, as Sub Main does, and waits for the main window (job 1).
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

    ' The program started and its main window shown, as every job but the start needs.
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
