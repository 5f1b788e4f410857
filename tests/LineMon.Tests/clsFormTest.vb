''' <summary>
''' Base of the tests: starts frmMain the way the program does (My.Application's main form, the
''' default instance) from the default settings, and closes every form after the test. Tests run
''' one at a time, each on the thread that made its forms, and pump that thread's messages.
''' </summary>
Public MustInherit Class clsFormTest
    Implements IDisposable

    Protected Const cFlags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance

    Protected Main As frmMain

    Protected Sub New()
        LineMon.My.MySettings.Default.Reset()
        Main = StartMain()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            f.Close()
        Next
        Pump(100)
    End Sub

    ''' <summary>
    ''' Runs My.Application's OnCreateMainForm and shows the form it sets as MainForm.
    ''' </summary>
    Protected Shared Function StartMain() As frmMain
        Dim app As Object = LineMon.My.MyProject.Application
        app.GetType.GetMethod("OnCreateMainForm", cFlags).Invoke(app, Nothing)
        Dim f As frmMain = GetType(ApplicationServices.WindowsFormsApplicationBase).GetProperty("MainForm", cFlags).GetValue(app)
        f.Show()
        Pump(200)
        Return f
    End Function

    ''' <summary>
    ''' Pumps messages until cond holds, for ms milliseconds at most; returns cond.
    ''' </summary>
    Protected Shared Function WaitFor(ByVal cond As Func(Of Boolean), Optional ByVal ms As Integer = 5000) As Boolean
        Dim Until As Date = Now.AddMilliseconds(ms)
        Do Until cond() OrElse Now > Until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return cond()
    End Function

    Protected Shared Sub Pump(ByVal ms As Integer)
        WaitFor(Function() False, ms)
    End Sub

    ''' <summary>
    ''' Does act, answering the modal window that it opens from a timer started first: respond
    ''' gets the window, or it is closed. Returns its caption and message, "" if none opened.
    ''' </summary>
    Protected Shared Function Answer(ByVal act As Action, Optional ByVal respond As Action(Of Form) = Nothing) As String
        Dim Seen As String = ""
        Dim Failure As Exception = Nothing
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim f As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Modal)
                               If f Is Nothing Then Exit Sub
                               t.Stop()
                               ' Mono's message box keeps its text in this field.
                               Dim Msg As Reflection.FieldInfo = f.GetType.GetField("msgbox_text", cFlags)
                               Seen = f.Text & ": " & If(Msg Is Nothing, "", Msg.GetValue(f))
                               Try
                                   If respond Is Nothing Then f.Close() Else respond(f)
                               Catch ex As Exception
                                   ' Closed, so that a failing answer fails the test instead of hanging it.
                                   Failure = ex
                                   f.Close()
                               End Try
                           End Sub
        t.Start()
        act()
        t.Dispose()
        If Failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Failure).Throw()
        Return Seen
    End Function

    ''' <summary>
    ''' The first control of type T below parent whose text is text (any text when Nothing).
    ''' </summary>
    Protected Shared Function Find(Of T As Control)(ByVal parent As Control, Optional ByVal text As String = Nothing) As T
        For Each c As Control In parent.Controls
            If TypeOf c Is T AndAlso (text Is Nothing OrElse c.Text = text) Then Return c
            Dim Inner As T = Find(Of T)(c, text)
            If Inner IsNot Nothing Then Return Inner
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' A click as the user makes it, raising Click (a check box toggles first).
    ''' </summary>
    Protected Shared Sub Click(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", cFlags).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' A UDP port number that is free now.
    ''' </summary>
    Protected Shared Function FreeUdpPort() As Integer
        Using u As New Net.Sockets.UdpClient(0)
            Return CType(u.Client.LocalEndPoint, Net.IPEndPoint).Port
        End Using
    End Function

End Class
