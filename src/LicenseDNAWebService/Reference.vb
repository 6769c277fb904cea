' Client-side SOAP proxy that sends requests to a web service and returns its replies, plus a set
' of argument classes that carry the results of completed asynchronous calls. Service1 reads its
' endpoint from application configuration when it is constructed. Each of its methods packs its
' arguments into an object array, in the same order as its own parameter list, and passes that
' array with its own name to the inherited Invoke. Invoke serializes a document-style request,
' blocks until the reply arrives and returns the deserialized values, and element zero of those
' values is the method's result. Each CompletedEventArgs class keeps such a result array and
' exposes element zero through Result, but only after the base class has checked for an error or a
' cancellation. The classes share no state with each other.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace LicenseDNAWebService
    
    '''<summary>
    ''' Proxy of the licence web service: only the calls that LicenseDNAform makes. Its address is the
    ''' appSettings key "PDFSplitMerge.LicenseDNAWebService.Service1".
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Service1Soap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class Service1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Sets only the endpoint. Every other transport setting, such as credentials, proxy and
        ''' the base class's default timeout of 100 seconds, keeps the SoapHttpClientProtocol
        ''' default, so a caller that needs other values must set them on the instance before the
        ''' first call.
        ''' </summary>
        Public Sub New()
            ' The base constructor runs first so the protocol's defaults are in place before Url
            ' is overwritten on the next line.
            MyBase.New
            ' AppSettings returns Nothing when the key is absent, so the key must be present in
            ' the application's configuration file before any service method is called. Url keeps
            ' the value read here, so pointing an existing instance elsewhere means assigning Url
            ' on that instance.
            Me.Url = System.Configuration.ConfigurationSettings.AppSettings("PDFSplitMerge.LicenseDNAWebService.Service1")
        End Sub
        
        ''' <summary>
        ''' Sends the six values as one document-style request, with the SOAP action taken from the
        ''' attribute, and returns the service's reply text unchanged. Nothing is checked locally,
        ''' so whatever the caller passes is serialized as given.
        ''' </summary>
        <SoapDocumentMethod("http://tempuri.org/ActivateProduct")>  _
        Public Function ActivateProduct(ByVal firstName As String, ByVal lastName As String, ByVal email As String, ByVal volumeSerial As String, ByVal productId As Integer, ByVal productCode As String) As String
            ' Invoke finds this method by the name string and maps the array onto its parameters
            ' by position. The string must therefore match the VB method name, and the array order
            ' must match the parameter list. Swapping two strings here would send each value under
            ' the other's element name.
            Dim results() As Object = Me.Invoke("ActivateProduct", New Object() {firstName, lastName, email, volumeSerial, productId, productCode})
            ' Element zero of the reply array is the return value. A SOAP fault surfaces from
            ' Invoke as a SoapException and a network failure as a WebException, so this line runs
            ' only when a normal reply arrives.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Ships nineteen values in one call: descriptive text fields plus errorText. productId is
        ''' the only one that is not a string, so callers must format values such as memory, clock
        ''' speed and versions as text themselves.
        ''' </summary>
        <SoapDocumentMethod("http://tempuri.org/SendRunTimeErrorsToServer")>  _
        Public Function SendRunTimeErrorsToServer(ByVal osSerialNumber As String, ByVal manufacturer As String, ByVal memory As String, ByVal productId As Integer, ByVal userName As String, ByVal computerName As String, ByVal model As String, ByVal cpuClockSpeed As String, ByVal fileName As String, ByVal application As String, ByVal productName As String, ByVal osVersion As String, ByVal osFullVersion As String, ByVal volumeSerial As String, ByVal firstName As String, ByVal lastName As String, ByVal email As String, ByVal productCode As String, ByVal errorText As String) As String
            ' Lists all nineteen values in the same order as the signature. A new parameter must
            ' go at the same position here as in the signature, or values will be paired with the
            ' wrong parameters.
            Dim results() As Object = Me.Invoke("SendRunTimeErrorsToServer", New Object() {osSerialNumber, manufacturer, memory, productId, userName, computerName, model, cpuClockSpeed, fileName, application, productName, osVersion, osFullVersion, volumeSerial, firstName, lastName, email, productCode, errorText})
            ' The call blocks the calling thread until a reply or a timeout, so calling it from a
            ' UI thread freezes the interface for that time.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes a Date from the caller rather than reading the clock, so the caller decides which
        ''' day is sent. The reply is a DataSet rebuilt from the XML the service returns, holding
        ''' whatever tables and columns the service put in it.
        ''' </summary>
        <SoapDocumentMethod("http://tempuri.org/GetAlert")>  _
        Public Function GetAlert(ByVal today As Date) As System.Data.DataSet
            ' The Date is serialized as an XML dateTime, so its Kind (local, UTC or unspecified)
            ' affects the offset written into the request.
            Dim results() As Object = Me.Invoke("GetAlert", New Object() {today})
            ' CType throws InvalidCastException if element zero is not a DataSet, while a Nothing
            ' element comes back as Nothing. Callers should therefore check for Nothing before
            ' reading tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Sends a product number and a date and returns the service's answer as text. Whatever
        ''' that text encodes is decided by the service and must be parsed by the caller.
        ''' </summary>
        <SoapDocumentMethod("http://tempuri.org/CheckUpgrades")>  _
        Public Function CheckUpgrades(ByVal productId As Integer, ByVal setupDate As Date) As String
            ' setupDate is serialized as a dateTime in the same way as the date in GetAlert.
            Dim results() As Object = Me.Invoke("CheckUpgrades", New Object() {productId, setupDate})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Returns a DataSet for one product number. The whole result is held in memory once it is
        ''' deserialized, so its size grows with whatever the service sends.
        ''' </summary>
        <SoapDocumentMethod("http://tempuri.org/GetCustomers")>  _
        Public Function GetCustomers(ByVal productId As Integer) As System.Data.DataSet
            ' Even a single argument is wrapped in an array, because Invoke always takes its
            ' parameters as an object array.
            Dim results() As Object = Me.Invoke("GetCustomers", New Object() {productId})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Has the same shape as CheckUpgrades, a product number and a date in and text out, but
        ''' reaches a different operation chosen by the name string and SOAP action. The two cannot
        ''' be swapped for one another on the client side.
        ''' </summary>
        <SoapDocumentMethod("http://tempuri.org/IsUpdateAvailable")>  _
        Public Function IsUpdateAvailable(ByVal productId As Integer, ByVal createdOn As Date) As String
            ' createdOn is passed as supplied; no time-zone conversion happens here.
            Dim results() As Object = Me.Invoke("IsUpdateAvailable", New Object() {productId, createdOn})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' One round trip that returns the service's text for the given volume serial, product
        ''' number and user. Only SOAP faults raise exceptions here, so a reply the caller cannot
        ''' use must be recognised by the caller itself.
        ''' </summary>
        <SoapDocumentMethod("http://tempuri.org/GetSingleTrialKeyAndReportTrialEvent")>  _
        Public Function GetSingleTrialKeyAndReportTrialEvent(ByVal volumeSerial As String, ByVal productId As Integer, ByVal user As String) As String
            ' The order here is volumeSerial, productId, user, matching this signature.
            ' SendAlertVisitByUser uses a different order and puts user first.
            Dim results() As Object = Me.Invoke("GetSingleTrialKeyAndReportTrialEvent", New Object() {volumeSerial, productId, user})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends a user, volume serial, product number and alert number and returns the service's
        ''' text reply. Nothing on the client links alertId to the DataSet from GetAlert, so the
        ''' caller must supply the matching number.
        ''' </summary>
        <SoapDocumentMethod("http://tempuri.org/SendAlertVisitByUser")>  _
        Public Function SendAlertVisitByUser(ByVal user As String, ByVal volumeSerial As String, ByVal productId As Integer, ByVal alertId As Integer) As String
            Dim results() As Object = Me.Invoke("SendAlertVisitByUser", New Object() {user, volumeSerial, productId, alertId})
            ' The reply text is returned as it is; an empty or Nothing reply is not turned into an
            ' exception here.
            Return CType(results(0),String)
        End Function
    End Class
    
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class RegisterWebsiteUserWithLicenseDNA_SANDBOXCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the outcome of a completed asynchronous call: the reply array, plus the error,
        ''' cancellation flag and caller state kept by AsyncCompletedEventArgs. The array reference
        ''' is stored rather than copied, so later changes to that array change what Result returns.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend limits construction to this assembly. results may be Nothing when exception is
        ''' set, which is why Result checks the error before touching the array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class stores the error, the cancellation flag and userState, and
            ' RaiseExceptionIfNecessary reads them later.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws a TargetInvocationException wrapping Error when the call failed, and an
                ' InvalidOperationException when it was cancelled. The index on the next line is
                ' reached only for a call that completed normally.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element yields Nothing, and a non-string element that cannot be
                ' converted throws InvalidCastException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class RegisterWebsiteUserWithLicenseDNA_PRODUCTIONCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout as the class above: the field holds the reply array, and element zero of
        ''' that array is the string result.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Reading Result after a failed or cancelled call throws rather than returning
                ' Nothing. Handlers that want to avoid the exception should test Error and
                ' Cancelled first.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class AccountStatusForWebProductUserCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is kept without copying, so code that builds these arguments should not
            ' reuse the same array for another call.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class AccountStatusForWebProductUser_PRODUCTIONCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The userState passed here comes back through the base class's UserState property, which
        ''' lets a handler match this result to the request that started it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SendRunTimeErrorsToServerCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Carries a single string reply, converted with the same CType as
        ''' Service1.SendRunTimeErrorsToServer uses on its synchronous reply.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetReceiptNumberCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Result returns the text without parsing it; any numeric content must be
                ' converted by the caller.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetCompanyIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Unlike most classes here, Result is an Integer rather than text.
        ''' </summary>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Under VB rules CType turns a Nothing element into 0, so a missing value reads as
                ' 0. A string element such as "42" is parsed to 42, while "abc" throws
                ' InvalidCastException.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class TestHTMLCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Markup in the text is returned untouched; nothing here escapes or decodes it.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetProductIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Converts the same way as GetCompanyIDCompletedEventArgs. A Nothing element gives
                ' 0, and a boxed Double such as 3.5 becomes 4 because VB rounds halves to the even
                ' number.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetAllProductsNamesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object()
            Get
                Me.RaiseExceptionIfNecessary
                ' Element zero must already be an object array. A String() passes this cast
                ' through array covariance, but an Integer() does not and throws
                ' InvalidCastException.
                Return CType(Me.results(0),Object())
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetDownloadParametersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object()
            Get
                Me.RaiseExceptionIfNecessary
                ' The returned array is the same instance held in the field, so a handler that
                ' edits its elements changes what later reads of Result see.
                Return CType(Me.results(0),Object())
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ReportDownloadTimeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Result can be read any number of times; each read repeats the error check and
                ' returns the same element.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ReportDownloadEventCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Takes the same four arguments as every completion class in this file; only the type of
        ''' Result and its cast differ between them.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ReportInstallEventCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' When Cancelled is True this throws InvalidOperationException, even if results
                ' already holds data.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ReportUnInstallEventCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' results(0) needs at least one element; an empty array throws
                ' IndexOutOfRangeException on this line.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetProductPriceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object()
            Get
                Me.RaiseExceptionIfNecessary
                ' The types of the elements inside this array depend on how the reply was
                ' deserialized, so callers should convert each element.
                Return CType(Me.results(0),Object())
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetDiscountsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object()
            Get
                Me.RaiseExceptionIfNecessary
                ' Casting a Nothing element to Object() returns Nothing, not an empty array, so a
                ' loop over Result needs a Nothing check first.
                Return CType(Me.results(0),Object())
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetCustomersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Result has the same DataSet type that Service1.GetCustomers returns, so one
                ' routine can handle both the synchronous and the completion path.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SendAlertVisitByUserCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Carries the text reply in the same form as the synchronous SendAlertVisitByUser
                ' in Service1.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetAlertCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' If element zero holds any other type, CType throws InvalidCastException rather
                ' than returning Nothing.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CheckUpgradesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the text exactly as Service1.CheckUpgrades does, once the error check
                ' has passed.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class IsUpdateAvailableCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' VB's = treats Nothing and "" as equal, so If Result = "" catches both a missing
                ' reply and an empty one.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SendURLToDownloadUpdatedVersionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Any address in the reply is plain text here; it is neither validated nor turned
                ' into a Uri.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SendCustomerInformationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' exception and cancelled are forwarded unchanged; this class adds only the results field.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GenerateProductCodeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' A String element passes through this CType as the same string.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GenerateProductCode_SANDBOXCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UpdateCustomerInformationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' A caller that only needs to know whether the call succeeded can read Error instead of
        ''' Result and so avoid the exception path.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetSingleTrialKeyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns a plain string, the same shape as the combined operation's arguments
                ' class below.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetSingleTrialKeyAndReportTrialEventCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetMultipleTrialKeysCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object()
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast checks only the array type, not its length. A zero-length array passes,
                ' so callers must check Length before indexing.
                Return CType(Me.results(0),Object())
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ActivateProduct_SANDBOXCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Converting Nothing to String keeps Nothing, so only Is Nothing tells a missing
                ' reply apart from an empty one.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ActivateProductCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the string reply in the same form as the synchronous
                ' Service1.ActivateProduct.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class AuthorizeKeyAndUnlockProductCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Raises the stored error or cancellation when Result is read, and otherwise casts
                ' element zero to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
