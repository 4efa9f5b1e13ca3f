' Implements a plugin contract whose Start method picks an action by a function name matched
' without regard to case, and reports the outcome through the ErrorCode, ErrorMessage and
' Returnwert properties. "PrinterSettings" opens a modal printer-settings form built from the
' caller's App object, "FormularAktualisieren" succeeds without doing anything, and any other name
' is reported as an error. Callers read the three status properties after Start returns.
Imports PluginAPI

Public Class Plugin
    Implements IPlugin

    ''' <summary>
    ''' Start sets this to 0 on success and to -1 on any exception or unknown function name.
    ''' </summary>
    Private _ErrorCode As Integer
    Private _ErrorMessage As String
    Private _Returnwert As Object
    Private _IAppdomain As System.AppDomain

    Public ReadOnly Property PluginName() As String Implements PluginAPI.IPlugin.PluginName
        Get
            ' The fields are joined with vbNewLine, so the text splits into four lines.
            Return "Name: AllgFnkt_Plugin" & vbNewLine &
                "Autor: QUAVAREL" & vbNewLine &
                "Version: 1.0" & vbNewLine &
                "Versionsdatum: 16.06.2011"
        End Get
    End Property

    Public Property ErrorCode() As Integer Implements PluginAPI.IPlugin.ErrorCode
        Get
            Return Me._ErrorCode
        End Get
        Set(ByVal value As Integer)
            Me._ErrorCode = value
        End Set
    End Property

    Public Property ErrorMessage() As String Implements PluginAPI.IPlugin.ErrorMessage
        Get
            Return Me._ErrorMessage
        End Get
        Set(ByVal value As String)
            Me._ErrorMessage = value
        End Set
    End Property

    'Der Rückgabewert der aufgerufenen Funktion
    'wird mit dieser Eigenschaft zugewiesen.
    Public Property Returnwert() As Object Implements PluginAPI.IPlugin.Returnwert
        Get
            Return Me._Returnwert
        End Get
        Set(ByVal value As Object)
            Me._Returnwert = value
        End Set
    End Property

    Public Property IAppdomain() As System.AppDomain Implements PluginAPI.IPlugin.IAppdomain
        Get
            Return Me._IAppdomain
        End Get
        Set(ByVal value As System.AppDomain)
            Me._IAppdomain = value
        End Set
    End Property

    ''' <summary>
    ''' Results are reported only through ErrorCode, ErrorMessage and Returnwert; the function's
    ''' own return value is never assigned, so it is always Nothing.
    ''' </summary>
    Public Function Start(ByVal App As Object, ByVal Fnkt As String, ByVal Parameters As Object) As Object Implements PluginAPI.IPlugin.Start
        Try
            ' UCase is applied to both sides, so "printersettings" and "PrinterSettings" select
            ' the same case.
            Select Case UCase(Fnkt)
                ' This case is empty, so control falls through to the success values after End
                ' Select.
                Case UCase("FormularAktualisieren")
                Case UCase("PrinterSettings")
                    Dim oForm As frmPrinterSettings
                    ' On failure this block sets its own status and leaves with Exit Function,
                    ' which skips the success assignments below.
                    Try
                        oForm = New frmPrinterSettings(App)
                        ' ShowDialog blocks until the user closes the form.
                        oForm.ShowDialog()
                        oForm.Dispose()
                        oForm = Nothing

                        ErrorCode = 0
                        Returnwert = Nothing
                        ErrorMessage = "Keine Fehler"
                    Catch ex As Exception
                        ErrorCode = -1
                        ErrorMessage = ex.Message
                        Exit Function
                    End Try
                    Me.Finalize()
                Case Else
                    ErrorCode = -1
                    Returnwert = Nothing
                    ErrorMessage = "Funktion '" & Fnkt & "' ist nicht vorhanden."
                    Me.Finalize()
                    ' Leaving here keeps the -1 status from being overwritten by the success
                    ' block.
                    Exit Function
            End Select

            ErrorCode = 0
            Returnwert = Nothing
            ErrorMessage = "Keine Fehler"
        Catch ex As Exception
            ' Returnwert keeps whatever value it held before this call.
            ErrorCode = -1
            ErrorMessage = ex.Message
        End Try
        Me.Finalize()
    End Function

End Class
