' Drives the windows that Start("PrinterSettings") opens, as a user would: each step waits until
' the topmost open window has its title, then acts on it. A failed step or a window still open
' after 30 seconds closes every window and fails the test.
Friend Class Driver
    Private ReadOnly _Steps As New Queue(Of Tuple(Of String, Action(Of Form)))
    Private _Failure As Exception

    Function Add(ByVal Title As String, ByVal Act As Action(Of Form)) As Driver
        _Steps.Enqueue(Tuple.Create(Title, Act))
        Return Me
    End Function

    Function Run(ByVal App As Object) As PluginAPI.IPlugin
        Dim oPlugin As PluginAPI.IPlugin = New Plugin()
        Dim deadline As Date = Date.Now.AddSeconds(30)
        Using oTimer As New Timer With {.Interval = 100}
            AddHandler oTimer.Tick,
                Sub()
                    If _Failure Is Nothing AndAlso Date.Now > deadline Then _Failure = New TimeoutException("Fenster blieb offen")
                    Dim open = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso f.DialogResult = DialogResult.None).ToList()
                    If _Failure IsNot Nothing Then open.ForEach(Sub(f) f.Close())
                    If _Failure IsNot Nothing OrElse _Steps.Count = 0 OrElse open.Count = 0 OrElse open.Last().Text <> _Steps.Peek().Item1 Then Return
                    Dim oForm As Form = open.Last()
                    Dim oAct As Action(Of Form) = _Steps.Dequeue().Item2
                    oForm.BeginInvoke(New MethodInvoker(
                        Sub()
                            Try
                                oAct(oForm)
                            Catch ex As Exception
                                _Failure = ex
                            End Try
                        End Sub))
                End Sub
            oTimer.Start()
            oPlugin.Start(App, "PrinterSettings", Nothing)
        End Using
        If _Failure IsNot Nothing Then Throw New Exception("Schritt fehlgeschlagen", _Failure)
        Return oPlugin
    End Function

    Shared Function Find(Of T As Control)(ByVal oForm As Form, ByVal Name As String) As T
        Return CType(oForm.Controls.Find(Name, True)(0), T)
    End Function
End Class
