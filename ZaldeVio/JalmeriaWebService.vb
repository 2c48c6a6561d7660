''' <summary>
''' The client of the pattern library web service (the web reference JalmeriaWebService). Its
''' address is the setting JalmeriaWebService_KV3WSHub.
''' </summary>
Namespace JalmeriaWebService

    <System.Web.Services.WebServiceBindingAttribute(Name:="KV3WSHubSoap", [Namespace]:="http://tempuri.org/")>
    Public Class KV3WSHub
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        Public Sub New()
            ' The address is read from settings each time a client is created, so a changed
            ' setting applies only to clients created afterwards.
            Me.Url = My.Settings.JalmeriaWebService_KV3WSHub
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PatternCategories")>
        Public Function PatternCategories() As PatternCategory()
            ' Invoke sends the request with no parameters; element 0 of its result is the return
            ' value, cast to the category array.
            Return CType(Me.Invoke("PatternCategories", New Object() {})(0), PatternCategory())
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Patterns")>
        Public Function Patterns(ByVal catId As Integer) As Pattern()
            ' catId is sent as the single request parameter, and element 0 of the reply is cast to
            ' the pattern array.
            Return CType(Me.Invoke("Patterns", New Object() {catId})(0), Pattern())
        End Function
    End Class

    ''' <summary>
    ''' The SOAP serializer fills these public properties from the reply elements of the same names.
    ''' </summary>
    Public Class PatternCategory
        Public Property ID As Integer
        Public Property Name As String
    End Class

    Public Class Pattern
        Public Property ID As Integer
        Public Property Name As String
        Public Property ForwardDistance As Double
        Public Property ReverseDistance As Double
        Public Property OilPerBoard As Double
        Public Property ForwardOil As Double
        Public Property ReverseOil As Double
        Public Property Ratio As Double
        Public Property TotalOil As Double
        Public Property Notes As String
        Public Property PDFFileName As String
        Public Property KOSIFileName As String
    End Class
End Namespace
