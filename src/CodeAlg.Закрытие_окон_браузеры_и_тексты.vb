' Manages closing and disposal of the three windows, filters keystrokes in four text boxes, and
' handles status-text and new-window events from the program window's embedded web browsers. Each
' window's FormClosing handler chooses one of three outcomes: block the close, let the application
' exit, or cancel the close and only hide the window. It decides using the window's ForbidClose
' and MainForm properties and the shared proj.isCLOSING flag. Disposed handlers set proj.isCLOSING
' before calling Application.Exit, so the FormClosing handlers that Exit then raises take the exit
' branch instead of hiding. Each browser keeps its latest well-formed status text in its own
' lastLink and passes popup requests to WebBrowser_NewWindowNado. Every keystroke in the text
' boxes is judged by TextBoxAllow.
Option Explicit On
Imports System.ComponentModel

    Partial Module CodeAlg

#Region "Объявление"

#Region "Объявление Окно_распечатки"

#End Region

#End Region

#Region "Инициализация (установки) и окончание"

#Region "Окно_распечатки"

        ''' <summary>
        ''' Shutdown on disposal depends only on MainForm. ForbidClose is not checked, because this
        ''' handler runs after the window has already been disposed and nothing can be prevented any
        ''' more.
        ''' </summary>
        Public Sub Окно_распечатки0Окно_распечатки0_DisposedEnd(ByVal sender As Object, ByVal e As EventArgs) Handles Окно_распечатки0Окно_распечатки0.Disposed

            ' When DaOrNet returns False for MainForm, disposing this window neither marks the
            ' project as closing nor exits the application.
            If Not DaOrNet(Окно_распечатки0Окно_распечатки0.Props.MainForm) Then Return

            ' The flag is raised before Application.Exit. Exit raises FormClosing on the other
            ' open windows, and they must already see proj.isCLOSING so they hide and exit rather
            ' than cancel. With the order reversed, any of them could set e.Cancel and abort the
            ' shutdown.
            proj.isCLOSING = True : Application.Exit()

        End Sub

        ''' <summary>
        ''' Handles a close request in three tiers. ForbidClose blocks it outright. A main window,
        ''' or an application already shutting down, lets it proceed. Anything else becomes a hide,
        ''' so the form object is not disposed and can be shown again.
        ''' </summary>
        Public Sub Окно_распечатки0Окно_распечатки0_FormClosingNado(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Окно_распечатки0Окно_распечатки0.FormClosing

            ' ForbidClose is tested before proj.isCLOSING, so a window with it set cancels even a
            ' close raised by Application.Exit.
            If DaOrNet(Окно_распечатки0Окно_распечатки0.Props.ForbidClose) Then
                e.Cancel = True
                Return
            End If

            ' MainForm is compared here as text against the translated yes word, with UCase on
            ' both sides, rather than through DaOrNet. If trans yields "Да" and MainForm holds
            ' "да", both become "ДА" and match. Because Or does not short-circuit, trans is called
            ' even when proj.isCLOSING is already True.
            If UCase(Окно_распечатки0Окно_распечатки0.Props.MainForm) = UCase(trans("Да", False, False, False, False)) Or proj.isCLOSING Then

                Окно_распечатки0Окно_распечатки0.Hide() : Application.Exit()

            Else

                ' Cancelling keeps the window instance alive. Only its visibility changes, so a
                ' later Show brings back the same form with its contents.
                e.Cancel = True : Окно_распечатки0Окно_распечатки0.Hide()

            End If
        End Sub
#End Region

#End Region

#Region "'Объявление событий"

#Region "Объявление Окно_загрузки"

#End Region

#Region "Объявление Окно_программы"

#End Region

#End Region

#Region "Инициализация (установки) и окончание"

#Region "Окно_загрузки"


        ''' <summary>
        ''' Disposal of the loading window follows the printout window's rule: the application exits
        ''' only when DaOrNet accepts this window's own MainForm value.
        ''' </summary>
        Public Sub Окно_загрузки0Окно_загрузки0_DisposedEnd(ByVal sender As Object, ByVal e As EventArgs) Handles Окно_загрузки0Окно_загрузки0.Disposed

            If Not DaOrNet(Окно_загрузки0Окно_загрузки0.Props.MainForm) Then Return

            ' This handler only ever sets proj.isCLOSING to True. All three windows share the
            ' flag, so afterwards their FormClosing handlers hide and exit instead of cancelling.
            proj.isCLOSING = True : Application.Exit()

        End Sub

        ''' <summary>
        ''' Declared without an access modifier, which inside a Module still makes the Sub Public.
        ''' The body mirrors the printout window's close handling.
        ''' </summary>
        Sub Окно_загрузки0Окно_загрузки0_FormClosingNado(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Окно_загрузки0Окно_загрузки0.FormClosing

            ' As in the other windows, ForbidClose is checked first and overrides proj.isCLOSING.
            If DaOrNet(Окно_загрузки0Окно_загрузки0.Props.ForbidClose) Then
                e.Cancel = True
                Return
            End If

            ' A MainForm that does not match the translated yes word falls through to the hide
            ' branch, unless proj.isCLOSING is True.
            If UCase(Окно_загрузки0Окно_загрузки0.Props.MainForm) = UCase(trans("Да", False, False, False, False)) Or proj.isCLOSING Then

                Окно_загрузки0Окно_загрузки0.Hide() : Application.Exit()

            Else

                ' Setting e.Cancel keeps the loading window from being disposed, so its Disposed
                ' handler does not run for an ordinary close.
                e.Cancel = True : Окно_загрузки0Окно_загрузки0.Hide()

            End If
        End Sub


#End Region

#Region "Секундомер"

        ''' <summary>
        ''' Counts elapsed ticks by adding one to IntervalCount on each Tick. With an Interval of
        ''' 250 ms, two seconds of running add 8, so IntervalCount times Interval approximates the
        ''' time elapsed since the count was last zero.
        ''' </summary>
        Public Sub Окно_загрузки0Секундомер0_TickNado(ByVal sender As Object, ByVal e As EventArgs) Handles Окно_загрузки0Секундомер0.Tick
            Окно_загрузки0Секундомер0.Props.IntervalCount += 1
        End Sub

#End Region

#Region "Окно_программы"

        ''' <summary>
        ''' The program window's disposal applies the same MainForm test. When the test passes, the
        ''' whole application is shut down.
        ''' </summary>
        Public Sub Окно_программы0Окно_программы0_DisposedEnd(ByVal sender As Object, ByVal e As EventArgs) Handles Окно_программы0Окно_программы0.Disposed

            If Not DaOrNet(Окно_программы0Окно_программы0.Props.MainForm) Then Return

            proj.isCLOSING = True : Application.Exit()

        End Sub

        ''' <summary>
        ''' Same three-step decision as the other windows: forbid, exit or hide.
        ''' </summary>
        Public Sub Окно_программы0Окно_программы0_FormClosingNado(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Окно_программы0Окно_программы0.FormClosing

            If DaOrNet(Окно_программы0Окно_программы0.Props.ForbidClose) Then
                e.Cancel = True
                Return
            End If

            ' When proj.isCLOSING is already True, the window hides and exits whatever MainForm
            ' holds.
            If UCase(Окно_программы0Окно_программы0.Props.MainForm) = UCase(trans("Да", False, False, False, False)) Or proj.isCLOSING Then

                Окно_программы0Окно_программы0.Hide() : Application.Exit()

            Else

                ' Hiding rather than disposing keeps Окно_программы0Окно_программы0 and all its
                ' browsers and text boxes with their current state while out of sight.
                e.Cancel = True : Окно_программы0Окно_программы0.Hide()

            End If
        End Sub


#End Region

#End Region

#Region "Добавление кода событий формам"

#Region "Окно_программы"

#Region "События WebBrowser"

#Region "Браузер_названия_аккорда"

        ''' <summary>
        ''' Tracks the last link-like status text shown by Браузер_названия_аккорда.
        ''' </summary>
        Public Sub Окно_программы0Браузер_названия_аккорда0_StatusTextChangedNado( _
       ByVal sender As Object, ByVal e As EventArgs) _
                                                        Handles Окно_программы0Браузер_названия_аккорда0.StatusTextChanged


            ' sender is typed Object, so StatusText and lastLink are resolved late-bound at run
            ' time on the actual control, and a control without lastLink fails there. AndAlso
            ' skips the URI test for empty text, so clearing the status bar never blanks lastLink.
            If sender.StatusText <> "" AndAlso _
                    Uri.IsWellFormedUriString(sender.StatusText, UriKind.RelativeOrAbsolute) Then
                ' lastLink only ever receives text that Uri.IsWellFormedUriString accepted as a
                ' relative or absolute URI. Each accepted text replaces the previous one.
                sender.lastLink = sender.StatusText
            End If
        End Sub

        Public Sub Окно_программы0Браузер_названия_аккорда0_NewWindowNado( _
ByVal sender As Object, ByVal e As CancelEventArgs) _
                                                                  Handles Окно_программы0Браузер_названия_аккорда0.NewWindow

            ' Whether the popup opens is decided in WebBrowser_NewWindowNado, which receives this
            ' same CancelEventArgs. Setting Cancel on it is what stops the browser from opening
            ' its own window.
            WebBrowser_NewWindowNado(sender, e)


        End Sub

#End Region

#Region "Браузер_1_звучания"

        ''' <summary>
        ''' Same link tracking for Браузер_1_звучания. The value is written to sender rather than to
        ''' a shared field, so each browser keeps its own lastLink.
        ''' </summary>
        Public Sub Окно_программы0Браузер_1_звучания0_StatusTextChangedNado( _
       ByVal sender As Object, ByVal e As EventArgs) _
                                                        Handles Окно_программы0Браузер_1_звучания0.StatusTextChanged


            If sender.StatusText <> "" AndAlso _
                    Uri.IsWellFormedUriString(sender.StatusText, UriKind.RelativeOrAbsolute) Then
                sender.lastLink = sender.StatusText
            End If
        End Sub

        ''' <summary>
        ''' Popup requests from this browser reach the same shared handler, so new-window behaviour
        ''' matches across all browsers here.
        ''' </summary>
        Public Sub Окно_программы0Браузер_1_звучания0_NewWindowNado( _
ByVal sender As Object, ByVal e As CancelEventArgs) _
                                                                  Handles Окно_программы0Браузер_1_звучания0.NewWindow

            WebBrowser_NewWindowNado(sender, e)


        End Sub

#End Region

#Region "Браузер_3_звучания"

        ''' <summary>
        ''' Браузер_3_звучания repeats the filter. Status text that fails the well-formed check
        ''' leaves lastLink unchanged.
        ''' </summary>
        Public Sub Окно_программы0Браузер_3_звучания0_StatusTextChangedNado( _
       ByVal sender As Object, ByVal e As EventArgs) _
                                                        Handles Окно_программы0Браузер_3_звучания0.StatusTextChanged


            If sender.StatusText <> "" AndAlso _
                    Uri.IsWellFormedUriString(sender.StatusText, UriKind.RelativeOrAbsolute) Then
                sender.lastLink = sender.StatusText
            End If
        End Sub

        Public Sub Окно_программы0Браузер_3_звучания0_NewWindowNado( _
ByVal sender As Object, ByVal e As CancelEventArgs) _
                                                                  Handles Окно_программы0Браузер_3_звучания0.NewWindow

            ' Delegates the decision unchanged; e is passed through, not copied into new
            ' arguments.
            WebBrowser_NewWindowNado(sender, e)


        End Sub

#End Region

#Region "Браузер_2_звучания"

        ''' <summary>
        ''' Браузер_2_звучания uses the identical empty-then-URI check before storing lastLink.
        ''' </summary>
        Public Sub Окно_программы0Браузер_2_звучания0_StatusTextChangedNado( _
       ByVal sender As Object, ByVal e As EventArgs) _
                                                        Handles Окно_программы0Браузер_2_звучания0.StatusTextChanged


            If sender.StatusText <> "" AndAlso _
                    Uri.IsWellFormedUriString(sender.StatusText, UriKind.RelativeOrAbsolute) Then
                sender.lastLink = sender.StatusText
            End If
        End Sub

        Public Sub Окно_программы0Браузер_2_звучания0_NewWindowNado( _
ByVal sender As Object, ByVal e As CancelEventArgs) _
                                                                  Handles Окно_программы0Браузер_2_звучания0.NewWindow

            ' Same delegation as the other browsers.
            WebBrowser_NewWindowNado(sender, e)


        End Sub

#End Region

#End Region

#Region "'Текст$"

#Region "Текст_Названия_аккорда"

        ''' <summary>
        ''' Handled set to True makes the text box discard the character. A True result from
        ''' TextBoxAllow therefore rejects the key, and False lets it through.
        ''' </summary>
        Public Sub Окно_программы0Текст_Названия_аккорда0_KeyPressNado( _
        ByVal sender As Object, ByVal e As KeyPressEventArgs) _
                                                               Handles Окно_программы0Текст_Названия_аккорда0.KeyPress

            ' The control itself is passed as sender, so TextBoxAllow can judge the key against
            ' that box's current content.
            e.Handled = TextBoxAllow(sender, e)

        End Sub

#End Region

#Region "Текст_1_звучания"

        ''' <summary>
        ''' Same key filter for Текст_1_звучания. Changing TextBoxAllow changes all four boxes at
        ''' once.
        ''' </summary>
        Public Sub Окно_программы0Текст_1_звучания0_KeyPressNado( _
        ByVal sender As Object, ByVal e As KeyPressEventArgs) _
                                                               Handles Окно_программы0Текст_1_звучания0.KeyPress

            e.Handled = TextBoxAllow(sender, e)

        End Sub

#End Region

#Region "Текст_3_звучания"

        ''' <summary>
        ''' Same filter for Текст_3_звучания.
        ''' </summary>
        Public Sub Окно_программы0Текст_3_звучания0_KeyPressNado( _
        ByVal sender As Object, ByVal e As KeyPressEventArgs) _
                                                               Handles Окно_программы0Текст_3_звучания0.KeyPress

            e.Handled = TextBoxAllow(sender, e)

        End Sub

#End Region

#Region "Текст_2_звучания"

        ''' <summary>
        ''' Same filter for Текст_2_звучания.
        ''' </summary>
        Public Sub Окно_программы0Текст_2_звучания0_KeyPressNado( _
        ByVal sender As Object, ByVal e As KeyPressEventArgs) _
                                                               Handles Окно_программы0Текст_2_звучания0.KeyPress

            e.Handled = TextBoxAllow(sender, e)

        End Sub

#End Region

#End Region

#Region "События WebBrowser"

#Region "Браузер_стока_20"

        ''' <summary>
        ''' Each Браузер_стока control has an identical pair of handlers that differ only in the
        ''' Handles clause. A change to the filtering must be repeated in every copy.
        ''' </summary>
        Public Sub Окно_программы0Браузер_стока_20_StatusTextChangedNado( _
       ByVal sender As Object, ByVal e As EventArgs) _
                                                        Handles Окно_программы0Браузер_стока_20.StatusTextChanged


            ' Text is stored only when it is non-empty and passes Uri.IsWellFormedUriString with
            ' UriKind.RelativeOrAbsolute.
            If sender.StatusText <> "" AndAlso _
                    Uri.IsWellFormedUriString(sender.StatusText, UriKind.RelativeOrAbsolute) Then
                sender.lastLink = sender.StatusText
            End If
        End Sub

        Public Sub Окно_программы0Браузер_стока_20_NewWindowNado( _
ByVal sender As Object, ByVal e As CancelEventArgs) _
                                                                  Handles Окно_программы0Браузер_стока_20.NewWindow

            ' Popup handling for this row browser is left entirely to WebBrowser_NewWindowNado.
            WebBrowser_NewWindowNado(sender, e)


        End Sub

#End Region

#Region "Браузер_стока_30"

        ''' <summary>
        ''' Link tracking for Браузер_стока_30, identical to the row above.
        ''' </summary>
        Public Sub Окно_программы0Браузер_стока_30_StatusTextChangedNado( _
       ByVal sender As Object, ByVal e As EventArgs) _
                                                        Handles Окно_программы0Браузер_стока_30.StatusTextChanged


            If sender.StatusText <> "" AndAlso _
                    Uri.IsWellFormedUriString(sender.StatusText, UriKind.RelativeOrAbsolute) Then
                sender.lastLink = sender.StatusText
            End If
        End Sub

        Public Sub Окно_программы0Браузер_стока_30_NewWindowNado( _
ByVal sender As Object, ByVal e As CancelEventArgs) _
                                                                  Handles Окно_программы0Браузер_стока_30.NewWindow

            WebBrowser_NewWindowNado(sender, e)


        End Sub

#End Region

#Region "Браузер_стока_40"

        ''' <summary>
        ''' Браузер_стока_40 follows the same rule: the latest accepted status text wins.
        ''' </summary>
        Public Sub Окно_программы0Браузер_стока_40_StatusTextChangedNado( _
       ByVal sender As Object, ByVal e As EventArgs) _
                                                        Handles Окно_программы0Браузер_стока_40.StatusTextChanged


            If sender.StatusText <> "" AndAlso _
                    Uri.IsWellFormedUriString(sender.StatusText, UriKind.RelativeOrAbsolute) Then
                sender.lastLink = sender.StatusText
            End If
        End Sub

        Public Sub Окно_программы0Браузер_стока_40_NewWindowNado( _
ByVal sender As Object, ByVal e As CancelEventArgs) _
                                                                  Handles Окно_программы0Браузер_стока_40.NewWindow

            WebBrowser_NewWindowNado(sender, e)


        End Sub

#End Region

#Region "Браузер_стока_50"

        ''' <summary>
        ''' Браузер_стока_50 keeps its own lastLink through the late-bound sender.
        ''' </summary>
        Public Sub Окно_программы0Браузер_стока_50_StatusTextChangedNado( _
       ByVal sender As Object, ByVal e As EventArgs) _
                                                        Handles Окно_программы0Браузер_стока_50.StatusTextChanged


            If sender.StatusText <> "" AndAlso _
                    Uri.IsWellFormedUriString(sender.StatusText, UriKind.RelativeOrAbsolute) Then
                sender.lastLink = sender.StatusText
            End If
        End Sub

        Public Sub Окно_программы0Браузер_стока_50_NewWindowNado( _
ByVal sender As Object, ByVal e As CancelEventArgs) _
                                                                  Handles Окно_программы0Браузер_стока_50.NewWindow

            WebBrowser_NewWindowNado(sender, e)


        End Sub

#End Region

#Region "Браузер_стока_60"

        ''' <summary>
        ''' Браузер_стока_60 uses the same empty check first, then the URI check.
        ''' </summary>
        Public Sub Окно_программы0Браузер_стока_60_StatusTextChangedNado( _
       ByVal sender As Object, ByVal e As EventArgs) _
                                                        Handles Окно_программы0Браузер_стока_60.StatusTextChanged


            If sender.StatusText <> "" AndAlso _
                    Uri.IsWellFormedUriString(sender.StatusText, UriKind.RelativeOrAbsolute) Then
                sender.lastLink = sender.StatusText
            End If
        End Sub

        Public Sub Окно_программы0Браузер_стока_60_NewWindowNado( _
ByVal sender As Object, ByVal e As CancelEventArgs) _
                                                                  Handles Окно_программы0Браузер_стока_60.NewWindow

            WebBrowser_NewWindowNado(sender, e)


        End Sub

#End Region

#Region "Браузер_стока_70"

        ''' <summary>
        ''' Браузер_стока_70, same pattern.
        ''' </summary>
        Public Sub Окно_программы0Браузер_стока_70_StatusTextChangedNado( _
       ByVal sender As Object, ByVal e As EventArgs) _
                                                        Handles Окно_программы0Браузер_стока_70.StatusTextChanged


            If sender.StatusText <> "" AndAlso _
                    Uri.IsWellFormedUriString(sender.StatusText, UriKind.RelativeOrAbsolute) Then
                sender.lastLink = sender.StatusText
            End If
        End Sub

        Public Sub Окно_программы0Браузер_стока_70_NewWindowNado( _
ByVal sender As Object, ByVal e As CancelEventArgs) _
                                                                  Handles Окно_программы0Браузер_стока_70.NewWindow

            WebBrowser_NewWindowNado(sender, e)


        End Sub

#End Region

#Region "Браузер_стока_80"

        ''' <summary>
        ''' Браузер_стока_80, same pattern.
        ''' </summary>
        Public Sub Окно_программы0Браузер_стока_80_StatusTextChangedNado( _
       ByVal sender As Object, ByVal e As EventArgs) _
                                                        Handles Окно_программы0Браузер_стока_80.StatusTextChanged


            If sender.StatusText <> "" AndAlso _
                    Uri.IsWellFormedUriString(sender.StatusText, UriKind.RelativeOrAbsolute) Then
                sender.lastLink = sender.StatusText
            End If
        End Sub

        Public Sub Окно_программы0Браузер_стока_80_NewWindowNado( _
ByVal sender As Object, ByVal e As CancelEventArgs) _
                                                                  Handles Окно_программы0Браузер_стока_80.NewWindow

            WebBrowser_NewWindowNado(sender, e)


        End Sub

#End Region

#Region "Браузер_стока_90"

        ''' <summary>
        ''' Браузер_стока_90, same pattern.
        ''' </summary>
        Public Sub Окно_программы0Браузер_стока_90_StatusTextChangedNado( _
       ByVal sender As Object, ByVal e As EventArgs) _
                                                        Handles Окно_программы0Браузер_стока_90.StatusTextChanged


            If sender.StatusText <> "" AndAlso _
                    Uri.IsWellFormedUriString(sender.StatusText, UriKind.RelativeOrAbsolute) Then
                sender.lastLink = sender.StatusText
            End If
        End Sub

        Public Sub Окно_программы0Браузер_стока_90_NewWindowNado( _
ByVal sender As Object, ByVal e As CancelEventArgs) _
                                                                  Handles Окно_программы0Браузер_стока_90.NewWindow

            WebBrowser_NewWindowNado(sender, e)


        End Sub

#End Region

#Region "Браузер_стока_100"

        ''' <summary>
        ''' Браузер_стока_100, same pattern.
        ''' </summary>
        Public Sub Окно_программы0Браузер_стока_100_StatusTextChangedNado( _
       ByVal sender As Object, ByVal e As EventArgs) _
                                                        Handles Окно_программы0Браузер_стока_100.StatusTextChanged


            If sender.StatusText <> "" AndAlso _
                    Uri.IsWellFormedUriString(sender.StatusText, UriKind.RelativeOrAbsolute) Then
                sender.lastLink = sender.StatusText
            End If
        End Sub

        Public Sub Окно_программы0Браузер_стока_100_NewWindowNado( _
ByVal sender As Object, ByVal e As CancelEventArgs) _
                                                                  Handles Окно_программы0Браузер_стока_100.NewWindow

            WebBrowser_NewWindowNado(sender, e)


        End Sub

#End Region

#Region "Браузер_стока_110"

        ''' <summary>
        ''' Браузер_стока_110, same pattern.
        ''' </summary>
        Public Sub Окно_программы0Браузер_стока_110_StatusTextChangedNado( _
       ByVal sender As Object, ByVal e As EventArgs) _
                                                        Handles Окно_программы0Браузер_стока_110.StatusTextChanged


            If sender.StatusText <> "" AndAlso _
                    Uri.IsWellFormedUriString(sender.StatusText, UriKind.RelativeOrAbsolute) Then
                sender.lastLink = sender.StatusText
            End If
        End Sub

        Public Sub Окно_программы0Браузер_стока_110_NewWindowNado( _
ByVal sender As Object, ByVal e As CancelEventArgs) _
                                                                  Handles Окно_программы0Браузер_стока_110.NewWindow

            WebBrowser_NewWindowNado(sender, e)


        End Sub

#End Region

#Region "Браузер_стока_120"

        ''' <summary>
        ''' Браузер_стока_120, same pattern.
        ''' </summary>
        Public Sub Окно_программы0Браузер_стока_120_StatusTextChangedNado( _
       ByVal sender As Object, ByVal e As EventArgs) _
                                                        Handles Окно_программы0Браузер_стока_120.StatusTextChanged


            If sender.StatusText <> "" AndAlso _
                    Uri.IsWellFormedUriString(sender.StatusText, UriKind.RelativeOrAbsolute) Then
                sender.lastLink = sender.StatusText
            End If
        End Sub

        Public Sub Окно_программы0Браузер_стока_120_NewWindowNado( _
ByVal sender As Object, ByVal e As CancelEventArgs) _
                                                                  Handles Окно_программы0Браузер_стока_120.NewWindow

            WebBrowser_NewWindowNado(sender, e)


        End Sub

#End Region

#Region "Браузер_стока_10"

        ''' <summary>
        ''' Браузер_стока_10 comes last in the file but behaves exactly like the other row browsers.
        ''' Its lastLink is set only from non-empty, well-formed status text.
        ''' </summary>
        Public Sub Окно_программы0Браузер_стока_10_StatusTextChangedNado( _
       ByVal sender As Object, ByVal e As EventArgs) _
                                                        Handles Окно_программы0Браузер_стока_10.StatusTextChanged


            If sender.StatusText <> "" AndAlso _
                    Uri.IsWellFormedUriString(sender.StatusText, UriKind.RelativeOrAbsolute) Then
                sender.lastLink = sender.StatusText
            End If
        End Sub

        Public Sub Окно_программы0Браузер_стока_10_NewWindowNado( _
ByVal sender As Object, ByVal e As CancelEventArgs) _
                                                                  Handles Окно_программы0Браузер_стока_10.NewWindow

            ' As with every browser here, e goes to the shared handler, and only a Cancel set
            ' there blocks the new window.
            WebBrowser_NewWindowNado(sender, e)


        End Sub

#End Region

#End Region

#End Region

#End Region

    End Module
