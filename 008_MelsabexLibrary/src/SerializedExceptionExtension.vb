Imports System
Imports System.IO
Imports System.Web.Services
Imports System.Diagnostics
Imports System.Web.Services.Protocols
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Xml

Public Class MelsabexSoapException
    Inherits Exception

    Private m_strStackTrace As String
    Private m_strType As String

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

    Public Overrides ReadOnly Property StackTrace() As String
        Get
            Return m_strStackTrace
        End Get
    End Property

    Public Shared Function GetNodeText(ByVal objParent As XmlNode, ByVal strNodeName As String) As String
        Dim objNode As XmlNode = objParent.SelectSingleNode(strNodeName)
        If Not IsNothing(objNode) Then
            Return objNode.InnerText
        Else
            Return String.Empty
        End If
    End Function

    Public Shared Function DeserializeException(ByVal objDetailNode As XmlNode) As Exception
        Dim strSerialized As String = GetNodeText(objDetailNode, "Serialized")

        If Not IsNothing(strSerialized) AndAlso strSerialized.Length > 0 Then
            Dim f As New BinaryFormatter
            Dim bytes() As Byte = Convert.FromBase64String(strSerialized)
            Dim stm As New MemoryStream(bytes)

            Return DirectCast(f.Deserialize(stm), Exception)
        End If

        Return Nothing
    End Function
End Class

<AttributeUsage(AttributeTargets.Method)> _
Public Class SerializedExceptionExtensionAttribute
    Inherits SoapExtensionAttribute

    Public Overrides ReadOnly Property ExtensionType() As Type
        Get
            Return GetType(SerializedExceptionExtension)
        End Get
    End Property

    Public Overrides Property Priority() As Integer
        Get
            Return 0
        End Get
        Set(ByVal value As Integer)

        End Set
    End Property

End Class
