' The client contract of the maker's mail-credits web service (the service reference whose
' generated code is missing): whether the service is up, the credits left to an account, and the
' charge of the mails sent.
Imports System.ServiceModel

Namespace ServicioCorreosWCF
    <ServiceContract()>
    Public Interface IService1
        <OperationContract()>
        Function EstaActivo() As Boolean

        <OperationContract()>
        Function CorreosDisponibles(cuenta As String) As Integer

        <OperationContract()>
        Function ActualizarCreditos(cuenta As String, enviados As Integer) As Integer
    End Interface
End Namespace
