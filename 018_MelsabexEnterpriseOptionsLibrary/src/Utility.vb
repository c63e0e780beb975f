' Creates component objects from component metadata rows fetched through the DA layer. The public
' overloads look up a component dataset in one of three ways: by application code or application
' ID together with usage, customer, transaction flag and token, or directly by component ID. Each
' hands the dataset to a private overload that takes its first row. The row overload then
' instantiates the class named in that row, either from an assembly file or from a full assembly
' name built from the row's columns. Lookup failures are rethrown with the lookup keys appended to
' the message, keeping the original exception as the inner exception.
Imports System
Imports Melsabex
Imports System.Data
Imports System.Web

Imports Melsabex.EnterpriseOptions.DA
Imports Melsabex.Library

''' <summary>
''' Values start at 1, so an uninitialised variable of this type (0) matches no member.
''' </summary>
Public Enum ErrMsgOption
    [Default] = 1
    PushRetryCount = 2
End Enum

Public Class Utility

    ''' <summary>
    ''' Any failure in the lookup or instantiation is rethrown with the keys appended; for example,
    ''' with intCustomerID left at -1 and strToken empty, the message ends ", CustomerID=null,
    ''' Transactional=False, Token=null.".
    ''' </summary>
    Public Shared Function LoadObject( _
        ByVal strApplicationCode As String, _
        ByVal intUsageID As Integer, _
        Optional ByVal intCustomerID As Integer = -1, _
        Optional ByVal blnTransactional As Boolean = False, _
        Optional ByVal strToken As String = "", _
        Optional ByVal aryArgs() As Object = Nothing, _
        Optional ByVal objExpectedType As Type = Nothing _
        ) As Object

        Try
            Dim dst As DataSet = CType(DA.Component.GetByApplicationCustomerEtc(strApplicationCode, intUsageID, intCustomerID, blnTransactional, strToken, ResultSetType.Component), DataSet)

            Return LoadObject(dst, aryArgs, objExpectedType)
        Catch ex As Exception
            Throw New Exception(ex.Message + " FYI, ApplicationCode=" + strApplicationCode + ", UsageID=" + CStr(intUsageID) + _
                ", CustomerID=" + CStr(IIf(intCustomerID = -1, "null", intCustomerID)) + _
                ", Transactional=" + CStr(blnTransactional) + _
                ", Token=" + CStr(IIf(strToken = "", "null", strToken)) + ".", ex)
        End Try
    End Function ' LoadObject

    ''' <summary>
    ''' Same flow as the application-code overload, but keyed by numeric application ID; the first
    ''' parameter's type selects between the two.
    ''' </summary>
    Public Shared Function LoadObject( _
        ByVal intApplicationID As Integer, _
        ByVal intUsageID As Integer, _
        Optional ByVal intCustomerID As Integer = -1, _
        Optional ByVal blnTransactional As Boolean = False, _
        Optional ByVal strToken As String = "", _
        Optional ByVal aryArgs() As Object = Nothing, _
        Optional ByVal objExpectedType As Type = Nothing _
        ) As Object

        Try
            Dim dst As DataSet = CType(DA.Component.GetByApplicationCustomerEtc(intApplicationID, intUsageID, intCustomerID, blnTransactional, strToken, ResultSetType.Component), DataSet)

            Return LoadObject(dst, aryArgs, objExpectedType)
        Catch ex As Exception
            Throw New Exception(ex.Message + " FYI, ApplicationID=" + CStr(intApplicationID) + ", UsageID=" + CStr(intUsageID) + _
                ", CustomerID=" + CStr(IIf(intCustomerID = -1, "null", intCustomerID)) + _
                ", Transactional=" + CStr(blnTransactional) + _
                ", Token=" + CStr(IIf(strToken = "", "null", strToken)) + ".", ex)
        End Try
    End Function ' LoadObject

    ''' <summary>
    ''' Fetches the component by its own ID, so no application, usage, customer or token filtering
    ''' takes part.
    ''' </summary>
    Public Shared Function LoadObjectByComponent( _
        ByVal intComponentID As Integer, _
        Optional ByVal aryArgs() As Object = Nothing, _
        Optional ByVal objExpectedType As Type = Nothing _
        ) As Object

        Try
            Dim dst As DataSet = CType(DA.Component.Fetch(intComponentID, ResultSetType.Component), DataSet)

            Return LoadObject(dst, aryArgs, objExpectedType)
        Catch ex As Exception
            Throw New Exception(ex.Message + " FYI, ComponentID=" + CStr(intComponentID) + ".", ex)
        End Try
    End Function ' LoadObjectByComponent

    ''' <summary>
    ''' ***** FUNCTION MUST NOT BE PUBLIC!!! *****
    ''' </summary>
    Private Shared Function LoadObject( _
        ByRef dstComponent As DataSet, _
        ByRef aryArgs() As Object, _
        ByVal objExpectedType As Type _
        ) As Object
        ' Only the first row of the first table is used and any further rows are ignored; a
        ' missing table or an empty table both end in the not-found exception.
        If dstComponent.Tables.Count > 0 AndAlso dstComponent.Tables(0).Rows.Count > 0 Then
            Dim drwComponent As DataRow = dstComponent.Tables(0).Rows(0)
            Return LoadObject(drwComponent, aryArgs, objExpectedType)
        Else
            Throw New Exception("Object not found. Please check tbApplicationUsage and/or tbComponent.")
        End If
    End Function ' LoadObject

    ''' <summary>
    ''' ***** Function contains fundamental logic of basic component load process. Keep it public! Don't play around with it! *****
    ''' </summary>
    ''' <param name="drwComponent">DataRow containing component info.</param>
    ''' <param name="aryArgs">Initialisation arguments for component</param>
    ''' <returns>Instantiated object</returns>
    ''' <remarks>aryArgs() is optional for back-end processes running without a web context, tokens, etc</remarks>
    Public Shared Function LoadObject( _
        ByRef drwComponent As DataRow, _
        Optional ByRef aryArgs() As Object = Nothing, _
        Optional ByVal objExpectedType As Type = Nothing _
        ) As Object
        Dim objComponent As Object
        ' blnAssembly is reused as a general-purpose flag for each check in this method, so its
        ' meaning changes from step to step.
        Dim blnAssembly As Boolean = Not IsDBNull(drwComponent("fdFullClassName"))

        If Not blnAssembly Then Throw New Exception("FullClassName can't be NULL.")

        ' After this negation, a true fdUseAssemblyFile makes the flag false, which selects the
        ' file-path branch; a false value builds a full assembly name instead.
        blnAssembly = Not CType(drwComponent("fdUseAssemblyFile"), Boolean)

        If Not blnAssembly Then
            objComponent = Melsabex.Library.Utility.InstantiateFrom(CStr(drwComponent("fdAssemblyFile")), CStr(drwComponent("fdFullClassName")), aryArgs)
        Else
            objComponent = Melsabex.Library.Utility.Instantiate(GetAssemblyFullName(drwComponent), CStr(drwComponent("fdFullClassName")), aryArgs)
        End If

        ' A Nothing result is turned into an exception naming the class, so callers never receive
        ' Nothing.
        blnAssembly = Not (objComponent Is Nothing)
        If Not blnAssembly Then Throw New Exception("Failed to instantiate " + CStr(drwComponent("fdFullClassName")) + ".")

        ' The type check runs only when a type is supplied; IsInstanceOfType also accepts
        ' subclasses and interface implementations.
        blnAssembly = Not (objExpectedType Is Nothing)
        If blnAssembly Then
            blnAssembly = objExpectedType.IsInstanceOfType(objComponent)
            If Not blnAssembly Then Throw New InvalidCastException("Object is not of type " + objExpectedType.FullName)
        End If

        Return objComponent
    End Function ' LoadObject

    Private Shared Function GetAssemblyFullName(ByRef drwComponent As DataRow) As String
        Dim strAssembly As String = CStr(drwComponent("fdAssemblyName"))

        If Not IsDBNull(drwComponent("fdVersion")) Then strAssembly += ", Version=" & drwComponent("fdVersion")
        If Not IsDBNull(drwComponent("fdCulture")) Then strAssembly += ", Culture=" & drwComponent("fdCulture")
        If Not IsDBNull(drwComponent("fdPublicKeyToken")) Then strAssembly += ", PublicKeyToken=" & drwComponent("fdPublicKeyToken")
        Return strAssembly
    End Function ' GetAssemblyFullName

End Class ' Utility
