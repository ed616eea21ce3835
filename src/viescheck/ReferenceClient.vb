Namespace viescheck
    
    ''' <summary>
    ''' Request of checkVat: the element checkVat with countryCode and vatNumber.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="checkVat", WrapperNamespace:="urn:ec.europa.eu:taxud:vies:services:checkVat:types", IsWrapped:=true)>  _
    Partial Public Class checkVatRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:ec.europa.eu:taxud:vies:services:checkVat:types", Order:=0)>  _
        Public countryCode As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:ec.europa.eu:taxud:vies:services:checkVat:types", Order:=1)>  _
        Public vatNumber As String
    End Class
    
    ''' <summary>
    ''' Response of checkVat. The service echoes countryCode and vatNumber, and name and address are
    ''' "---" when the number is not valid.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="checkVatResponse", WrapperNamespace:="urn:ec.europa.eu:taxud:vies:services:checkVat:types", IsWrapped:=true)>  _
    Partial Public Class checkVatResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:ec.europa.eu:taxud:vies:services:checkVat:types", Order:=0)>  _
        Public countryCode As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:ec.europa.eu:taxud:vies:services:checkVat:types", Order:=1)>  _
        Public vatNumber As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:ec.europa.eu:taxud:vies:services:checkVat:types", Order:=2)>  _
        Public requestDate As Date
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:ec.europa.eu:taxud:vies:services:checkVat:types", Order:=3)>  _
        Public valid As Boolean
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:ec.europa.eu:taxud:vies:services:checkVat:types", Order:=4)>  _
        Public name As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:ec.europa.eu:taxud:vies:services:checkVat:types", Order:=5)>  _
        Public address As String
    End Class
    
    ''' <summary>
    ''' checkVatApprox is never called; its messages are here only for the contract's signatures.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="checkVatApprox", WrapperNamespace:="urn:ec.europa.eu:taxud:vies:services:checkVat:types", IsWrapped:=true)>  _
    Partial Public Class checkVatApproxRequest
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="checkVatApproxResponse", WrapperNamespace:="urn:ec.europa.eu:taxud:vies:services:checkVat:types", IsWrapped:=true)>  _
    Partial Public Class checkVatApproxResponse
    End Class
    
    ''' <summary>
    ''' Client of the VIES service. The default constructor takes the endpoint of contract
    ''' "viescheck.checkVatPortType" from the program's configuration file.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class checkVatPortTypeClient
        Inherits System.ServiceModel.ClientBase(Of viescheck.checkVatPortType)
        
        ''' <summary>
        ''' countryCode and vatNumber are sent and then overwritten with the values the service
        ''' echoes. Returns the service's requestDate.
        ''' </summary>
        Public Function checkVat(ByRef countryCode As String, ByRef vatNumber As String, <System.Runtime.InteropServices.OutAttribute()> ByRef valid As Boolean, <System.Runtime.InteropServices.OutAttribute()> ByRef name As String, <System.Runtime.InteropServices.OutAttribute()> ByRef address As String) As Date
            Dim inValue As viescheck.checkVatRequest = New viescheck.checkVatRequest()
            inValue.countryCode = countryCode
            inValue.vatNumber = vatNumber
            Dim retVal As viescheck.checkVatResponse = MyBase.Channel.checkVat(inValue)
            countryCode = retVal.countryCode
            vatNumber = retVal.vatNumber
            valid = retVal.valid
            name = retVal.name
            address = retVal.address
            Return retVal.requestDate
        End Function
    End Class
    
End Namespace
