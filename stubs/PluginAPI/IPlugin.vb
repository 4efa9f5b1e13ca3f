' Stand-in for the host program's plug-in interface: the host, which is not to be had here,
' loads a plug-in through this type. Only the members that the plug-in implements.
Public Interface IPlugin
    ReadOnly Property PluginName() As String
    Property ErrorCode() As Integer
    Property ErrorMessage() As String
    Property Returnwert() As Object
    Property IAppdomain() As System.AppDomain
    Function Start(ByVal App As Object, ByVal Fnkt As String, ByVal Parameters As Object) As Object
End Interface
