' Stands in for Microsoft.Tools.ServiceModel.CFClientBase, the Compact Framework client base that
' generated WCF proxies inherit. It sends each request over the binding it is given, as a SOAP
' message whose body is the request class serialized with XmlSerializer, and reads the reply the
' same way. A fault from the server is thrown as a FaultException carrying the server's reason.

Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports System.ServiceModel.Security
Imports System.Threading
Imports System.Xml
Imports System.Xml.Serialization

Public Class CFClientBase(Of TChannel)

    ''' <summary>
    ''' The SOAP actions of one operation, and whether its request and reply bodies are wrapped
    ''' in the root element the message class names (always so in this proxy). A SOAP 1.1 reply
    ''' without addressing carries no action, so ReplyAction is not compared.
    ''' </summary>
    Protected Class CFInvokeInfo
        Public Action As String
        Public RequestIsWrapped As Boolean
        Public ReplyAction As String
        Public ResponseIsWrapped As Boolean
    End Class

    Private ReadOnly binding As Binding
    Private ReadOnly remoteAddress As EndpointAddress
    Private factory As IChannelFactory(Of IRequestChannel)

    ''' <summary>
    ''' Handed to the binding when the channel factory is built, at the first call.
    ''' </summary>
    Protected ReadOnly Parameters As New BindingParameterCollection

    Protected Sub New(ByVal binding As Binding, ByVal remoteAddress As EndpointAddress)
        Me.binding = binding
        Me.remoteAddress = remoteAddress
    End Sub

    Protected Shared Function IsSecureMessageBinding(ByVal binding As Binding) As Boolean
        Return binding.CreateBindingElements().Find(Of SecurityBindingElement)() IsNot Nothing
    End Function

    ''' <summary>
    ''' Adds the message body to the parts protected for this action.
    ''' </summary>
    Protected Shared Sub ApplyProtection(ByVal action As String, ByVal parts As ScopedMessagePartSpecification, ByVal protection As Boolean)
        If protection Then parts.AddParts(New MessagePartSpecification(True), action)
    End Sub

    Protected Function Invoke(Of TRequest, TResponse)(ByVal info As CFInvokeInfo, ByVal request As TRequest) As TResponse
        If factory Is Nothing Then
            factory = binding.BuildChannelFactory(Of IRequestChannel)(Parameters)
            factory.Open()
        End If

        ' The proxy's operations are all wrapped: the request class, root element included, is the body.
        Dim doc As New XmlDocument
        Using writer As XmlWriter = doc.CreateNavigator().AppendChild()
            Dim requestSerializer As New XmlSerializer(GetType(TRequest))
            requestSerializer.Serialize(writer, request)
        End Using
        Dim message As Message = Message.CreateMessage(binding.MessageVersion, info.Action, New NodeBodyWriter(doc.DocumentElement))

        Dim channel As IRequestChannel = factory.CreateChannel(remoteAddress)
        channel.Open()
        ' Mono's HTTP channel may finish the request through the caller's synchronization
        ' context; on a form's thread, which waits here, that never runs. It is set aside until the call ends.
        Dim context As SynchronizationContext = SynchronizationContext.Current
        SynchronizationContext.SetSynchronizationContext(Nothing)
        Try
            Using reply As Message = channel.Request(message)
                If reply.IsFault Then
                    Dim fault As MessageFault = MessageFault.CreateFault(reply, Integer.MaxValue)
                    Throw New FaultException(fault, info.Action)
                End If

                Dim responseSerializer As New XmlSerializer(GetType(TResponse))
                Return CType(responseSerializer.Deserialize(reply.GetReaderAtBodyContents()), TResponse)
            End Using
        Finally
            If channel.State = CommunicationState.Faulted Then channel.Abort() Else channel.Close()
            SynchronizationContext.SetSynchronizationContext(context)
        End Try
    End Function

    ''' <summary>
    ''' Writes the serialized request as the message body.
    ''' </summary>
    Private Class NodeBodyWriter
        Inherits BodyWriter

        Private ReadOnly node As XmlNode

        Public Sub New(ByVal node As XmlNode)
            MyBase.New(True)
            Me.node = node
        End Sub

        Protected Overrides Sub OnWriteBodyContents(ByVal writer As XmlDictionaryWriter)
            node.WriteTo(writer)
        End Sub
    End Class
End Class
