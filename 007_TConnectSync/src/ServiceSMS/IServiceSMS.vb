Namespace ServiceSMS
    ''' <summary>The contract of the error-mail service that ServiceSMSClient calls.</summary>
    <System.ServiceModel.ServiceContractAttribute(ConfigurationName:="ServiceSMS.IServiceSMS")>
    Public Interface IServiceSMS
        <System.ServiceModel.OperationContractAttribute()>
        Function GetData(ByVal value As Integer) As String

        ''' <summary>
        ''' It shares Action and ReplyAction with GetData, so both methods map to one service
        ''' operation; the same holds for Send and SendAsync.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IServiceSMS/GetData", ReplyAction:="http://tempuri.org/IServiceSMS/GetDataResponse")>
        Function GetDataAsync(ByVal value As Integer) As System.Threading.Tasks.Task(Of String)

        <System.ServiceModel.OperationContractAttribute()>
        Function Send(ByVal kundenNoti As KundenNotifizierung) As KundenNotifizierung

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IServiceSMS/Send", ReplyAction:="http://tempuri.org/IServiceSMS/SendResponse")>
        Function SendAsync(ByVal kundenNoti As KundenNotifizierung) As System.Threading.Tasks.Task(Of KundenNotifizierung)
    End Interface
End Namespace
