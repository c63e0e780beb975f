Imports System
Imports System.IO
Imports System.Web.Services
Imports System.Diagnostics
Imports System.Web.Services.Protocols
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Xml

''' <summary>
''' Client-side exception rebuilt from a SoapException whose detail was filled by
''' SerializedExceptionExtension.AddDetail. The message, original type name and server stack trace
''' come from the detail's children, and the deserialized original becomes InnerException.
''' </summary>
Public Class MelsabexSoapException
    Inherits Exception

    Private m_strStackTrace As String
    Private m_strType As String

    ''' <summary>
    ''' GetNodeText returns an empty string for a missing detail, so the base call works without
    ''' one; Type and StackTrace then stay Nothing. Invalid Base64 in Serialized, or a type the
    ''' binder refuses, makes this constructor throw.
    ''' </summary>
    Public Sub New(ByRef objex As SoapException)
        MyBase.New( _
            GetNodeText(objex.Detail, "Message"), _
            DeserializeException(objex.Detail))

        If Not IsNothing(objex.Detail) Then
            m_strType = GetNodeText(objex.Detail, "Type")
            m_strStackTrace = GetNodeText(objex.Detail, "StackTrace")
        End If
    End Sub

    Public ReadOnly Property Type() As String
        Get
            Return m_strType
        End Get
    End Property

    ''' <summary>
    ''' Returns the server's stack trace text, not the trace of this object.
    ''' </summary>
    Public Overrides ReadOnly Property StackTrace() As String
        Get
            Return m_strStackTrace
        End Get
    End Property

    ''' <summary>
    ''' A bare name selects a direct child element with that name and no namespace. A missing parent
    ''' and a missing child both give an empty string.
    ''' </summary>
    Public Shared Function GetNodeText(ByVal objParent As XmlNode, ByVal strNodeName As String) As String
        If IsNothing(objParent) Then Return String.Empty
        Dim objNode As XmlNode = objParent.SelectSingleNode(strNodeName)
        If Not IsNothing(objNode) Then
            Return objNode.InnerText
        Else
            Return String.Empty
        End If
    End Function

    Public Shared Function DeserializeException(ByVal objDetailNode As XmlNode) As Exception
        Dim strSerialized As String = GetNodeText(objDetailNode, "Serialized")

        ' An absent or empty Serialized element gives Nothing, which leaves InnerException unset.
        If Not IsNothing(strSerialized) AndAlso strSerialized.Length > 0 Then
            Dim objFormatter As New BinaryFormatter With {.Binder = New ExceptionBinder}
            Dim bytes() As Byte = Convert.FromBase64String(strSerialized)
            Dim stm As New MemoryStream(bytes)

            ' DirectCast throws InvalidCastException if the root object of the stream is not an
            ' Exception.
            Return DirectCast(objFormatter.Deserialize(stm), Exception)
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Admits only what AddDetail's serialized exception holds: exceptions, the dictionary behind
    ''' Exception.Data, a ValidationException's DataSet and plain values. Any other type is refused
    ''' with a SerializationException before it is built.
    ''' </summary>
    Private Class ExceptionBinder
        Inherits SerializationBinder

        ''' <summary>
        ''' ListDictionaryInternal is non-public, so it is looked up by name in the assembly that
        ''' defines Exception.
        ''' </summary>
        Private Shared ReadOnly m_arrTypes() As Type = {GetType(String), GetType(Decimal), GetType(DateTime), GetType(TimeSpan), GetType(Guid), GetType(Version), _
            GetType(Exception).Assembly.GetType("System.Collections.ListDictionaryInternal"), GetType(Exception).Assembly.GetType("System.Collections.ListDictionaryInternal+DictionaryNode")}

        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            Dim objType As Type = System.Type.GetType(typeName & ", " & assemblyName)
            ' Arrays are judged by their element type, so String() or a jagged Integer()() passes
            ' or fails as its element does.
            Do While objType IsNot Nothing AndAlso objType.IsArray
                objType = objType.GetElementType
            Loop
            ' Names that cannot be resolved are refused as well. Besides the listed types, enums,
            ' primitives and subclasses of Exception or DataSet are admitted.
            If objType Is Nothing OrElse Not (Array.IndexOf(m_arrTypes, objType) >= 0 OrElse objType.IsPrimitive OrElse objType.IsEnum OrElse _
                    GetType(Exception).IsAssignableFrom(objType) OrElse GetType(DataSet).IsAssignableFrom(objType)) Then
                Throw New SerializationException("Type " & typeName & " is not part of a serialized exception.")
            End If
            ' Nothing leaves the binding to the formatter, as without a binder.
            Return Nothing
        End Function
    End Class
End Class

''' <summary>
''' Applied to a web method to run SerializedExceptionExtension for that method.
''' </summary>
<AttributeUsage(AttributeTargets.Method)> _
Public Class SerializedExceptionExtensionAttribute
    Inherits SoapExtensionAttribute

    Public Overrides ReadOnly Property ExtensionType() As Type
        Get
            Return GetType(SerializedExceptionExtension)
        End Get
    End Property

    ''' <summary>
    ''' Always 0; assigned values are discarded.
    ''' </summary>
    Public Overrides Property Priority() As Integer
        Get
            Return 0
        End Get
        Set(ByVal value As Integer)

        End Set
    End Property

End Class

''' <summary>
''' On a fault, adds Message, Type, StackTrace and Serialized (the exception, binary serialized and
''' Base64 encoded) to the detail element of the response; MelsabexSoapException reads them back.
''' </summary>
Public Class SerializedExceptionExtension
    Inherits SoapExtension

    Private m_stmOld As Stream
    Private m_stmNew As Stream

    ''' <summary>
    ''' No initializer is needed because the extension keeps no per-method or per-service state.
    ''' </summary>
    Public Overloads Overrides Function GetInitializer(ByVal objMethodInfo As LogicalMethodInfo, ByVal objAttribute As SoapExtensionAttribute) As Object
        Return Nothing
    End Function

    Public Overloads Overrides Function GetInitializer(ByVal objServiceType As Type) As Object
        Return Nothing
    End Function

    Public Overrides Sub Initialize(ByVal objInitializer As Object)
    End Sub

    ''' <summary>
    ''' The framework reads and writes through the returned buffer, while m_stmOld keeps the real
    ''' stream. ProcessMessage must copy between the two, or the message is lost.
    ''' </summary>
    Public Overrides Function ChainStream(ByVal stream As Stream) As Stream
        m_stmOld = stream
        m_stmNew = New MemoryStream
        Return m_stmNew
    End Function

    Public Overrides Sub ProcessMessage(ByVal objMessage As SoapMessage)
        Select Case objMessage.Stage
            ' The incoming request is copied into the buffer and rewound before the framework
            ' deserializes it.
            Case SoapMessageStage.BeforeDeserialize
                m_stmOld.CopyTo(m_stmNew)
                m_stmNew.Position = 0
            ' The serialized response sits in the buffer. It is passed through unchanged, or, for
            ' a fault, parsed, extended and saved to the real stream. Other stages need no work.
            Case SoapMessageStage.AfterSerialize
                m_stmNew.Position = 0
                If objMessage.Exception Is Nothing Then
                    m_stmNew.CopyTo(m_stmOld)
                Else
                    Dim objDoc As New XmlDocument
                    objDoc.Load(m_stmNew)
                    AddDetail(objDoc, objMessage.Exception)
                    objDoc.Save(m_stmOld)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The web service wraps the thrown exception in a SoapException, so its inner exception is
    ''' the one described.
    ''' </summary>
    Public Shared Sub AddDetail(ByVal objDoc As XmlDocument, ByVal objException As Exception)
        ' Falls back to the exception itself when it has no inner exception.
        Dim ex As Exception = If(objException.InnerException, objException)
        ' Matches SOAP 1.1 "detail" or SOAP 1.2 "Detail" in any namespace. When neither is
        ' present, a detail element is added under Fault, which must exist.
        Dim objDetail As XmlNode = objDoc.SelectSingleNode("//*[local-name()='detail' or local-name()='Detail']")
        If objDetail Is Nothing Then
            objDetail = objDoc.SelectSingleNode("//*[local-name()='Fault']").AppendChild(objDoc.CreateElement("detail"))
        End If
        ' These element names must match the names MelsabexSoapException reads with GetNodeText.
        ' The new elements carry no namespace.
        objDetail.AppendChild(objDoc.CreateElement("Message")).InnerText = ex.Message
        objDetail.AppendChild(objDoc.CreateElement("Type")).InnerText = ex.GetType.FullName
        objDetail.AppendChild(objDoc.CreateElement("StackTrace")).InnerText = ex.StackTrace
        ' Types not marked serializable get no Serialized element, so the client's InnerException
        ' is Nothing.
        If ex.GetType.IsSerializable Then
            Dim stm As New MemoryStream
            Dim objFormatter As New BinaryFormatter
            objFormatter.Serialize(stm, ex)
            objDetail.AppendChild(objDoc.CreateElement("Serialized")).InnerText = Convert.ToBase64String(stm.ToArray)
        End If
    End Sub
End Class
