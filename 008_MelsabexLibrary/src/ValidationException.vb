Imports System.Data
Imports System.Runtime.Serialization
Imports System.Security.Permissions

<Serializable()> _
Public Class ValidationException
    Inherits Exception

#Region "Type Declarations"
    ' Declare a message variable
    ' Typically, your derived exception automatically handles
    ' providing a textual message describing the exception
    Private m_strMessage As String

    ' Declare any custom object properties
    Private m_dstDataSet As DataSet
#End Region


    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal Message As String)
        MyBase.New(Message)
        m_strMessage = Message
    End Sub

    Public Sub New(ByVal Message As String, ByVal DataSet As DataSet)
        ' Pass the message to the base constructor
        Me.New(Message)

        ' Assign the custom properties
        m_dstDataSet = DataSet
    End Sub

    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        MyBase.New(info, context)

        ' Do whatever custom deserialization that is required 
        ' The deserialization constructor is only required if your 
        ' derived class has custom members

        ' Deserialize the custom properties
        m_strMessage = info.GetString("Message")

        ' Deserialize the custom object
        m_dstDataSet = CType(info.GetValue("DataSet", GetType(DataSet)), DataSet)
    End Sub

    Public Overrides Sub GetObjectData(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        ' Do whatever custom serialization that is required 
        ' The GetObjectData overrides are only required if your 
        ' derived class has custom members
        MyBase.GetObjectData(info, context)

        ' The message is serialized by the base class under "Message"

        ' Serialize the custom object
        info.AddValue("DataSet", m_dstDataSet, GetType(DataSet))
    End Sub

    Public Overrides ReadOnly Property Message() As String
        Get
            Return m_strMessage
        End Get
    End Property

    Public ReadOnly Property DataSet() As DataSet
        Get
            Return m_dstDataSet
        End Get
    End Property

End Class

<Serializable()> _
Public Class ATDException
    Inherits ValidationException

    ' When you call the exception explicitly, don't pass in a message.
    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal Message As String)
        MyBase.New(Message)
    End Sub

    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        MyBase.New(info, context)
    End Sub

End Class
