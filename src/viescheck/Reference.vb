' Defines a WCF client contract for the checkVat service namespace. Its operations are checkVat
' and checkVatApprox, each offered in a synchronous form and a Task-returning form. The matchCode
' enum is exchanged on the wire as the strings "1", "2" and "3", mapped to members named with a
' leading underscore.
Namespace viescheck
    
    ''' <summary>
    ''' ConfigurationName is the contract name that client endpoint configuration must reference.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute([Namespace]:="urn:ec.europa.eu:taxud:vies:services:checkVat", ConfigurationName:="viescheck.checkVatPortType")>  _
    Public Interface checkVatPortType
        
        ''' <summary>
        ''' An empty Action sends no SOAP action value, and ReplyAction "*" accepts any reply
        ''' action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*")>  _
        Function checkVat(ByVal request As checkVatRequest) As checkVatResponse
        
        ''' <summary>
        ''' WCF treats this Task-returning method and checkVat as one operation with the same
        ''' request and response messages.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*")>  _
        Function checkVatAsync(ByVal request As checkVatRequest) As System.Threading.Tasks.Task(Of checkVatResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*")>  _
        Function checkVatApprox(ByVal request As checkVatApproxRequest) As checkVatApproxResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*")>  _
        Function checkVatApproxAsync(ByVal request As checkVatApproxRequest) As System.Threading.Tasks.Task(Of checkVatApproxResponse)
    End Interface
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="matchCode", [Namespace]:="urn:ec.europa.eu:taxud:vies:services:checkVat:types")>  _
    Public Enum matchCode
        
        '''<remarks/>
        <System.Runtime.Serialization.EnumMemberAttribute(Value:="1")>  _
        _1
        
        '''<remarks/>
        <System.Runtime.Serialization.EnumMemberAttribute(Value:="2")>  _
        _2
        
        '''<remarks/>
        <System.Runtime.Serialization.EnumMemberAttribute(Value:="3")>  _
        _3
    End Enum
    
End Namespace
