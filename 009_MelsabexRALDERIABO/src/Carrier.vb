' Holds carrier properties and saves carrier records together with their location links. Both save
' methods first ask the data layer for possible duplicates and throw ValidationException before
' writing anything. They then update or insert the carrier and apply location changes from a
' Hashtable that maps location ID to an action string, all inside one TxScope.
Imports Melsabex.RALDERIA.DA
Imports Melsabex.Library
Imports System.Transactions
Imports Melsabex.Transactions

Public Class Carrier

#Region " Local Constants "
    Const APP_NAME As String = "RALDERIA"
#End Region

#Region " Local Variable Declarations "
    ''' <summary>
    ''' Backing fields for ID, Name and SCAC. The save methods below take their values as parameters
    ''' instead of reading these fields.
    ''' </summary>
    Private m_intCarrierID As Integer
    Private m_strCarrierName As String
    Private m_strSCAC As String
#End Region

#Region " Properties "

    Public Property ID() As Integer
        Get
            Return m_intCarrierID
        End Get
        Set(ByVal value As Integer)
            m_intCarrierID = value
        End Set
    End Property
    Public Property Name() As String
        Get
            Return m_strCarrierName
        End Get
        Set(ByVal Value As String)
            m_strCarrierName = Value
        End Set
    End Property
    Public Property SCAC() As String
        Get
            Return m_strSCAC
        End Get
        Set(ByVal Value As String)
            m_strSCAC = Value
        End Set
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' On update only the SCAC is checked for duplicates, not the name. Hashtable keys are
    ''' converted through CStr to Long. A value of "new" adds a link, "delete" removes one, and any
    ''' other value is ignored.
    ''' </summary>
    Public Overridable Sub UpdateCarrierInfo(ByVal lngCarrierID As Long _
                                           , ByVal strCarrierName As String _
                                           , ByVal strDescription As String _
                                           , ByVal strSCAC As String _
                                           , ByVal bolActive As Boolean _
                                           , ByVal strAddress As String _
                                           , ByVal strCity As String _
                                           , ByVal strState As String _
                                           , ByVal strZip As String _
                                           , ByVal strCountry As String _
                                           , ByVal strPhone As String _
                                           , ByVal strContact As String _
                                           , ByVal strFax As String _
                                           , ByVal htbLocationIDs As Hashtable _
                                           , ByVal intCountryID As Integer)
        Dim dstCarrier As New DataSet()
        Dim htbEnumerator As IDictionaryEnumerator

        dstCarrier = Melsabex.RALDERIA.DA.Carrier.CarrierDuplicateValidation(strCarrierName, strSCAC, "UPDATE")
        ' Single quotes are doubled for the DataTable.Select filter, so AB'C becomes 'AB''C'.
        If dstCarrier.Tables(0).Select("fdSCAC='" & Replace(strSCAC, "'", "''") & "'").Length > 0 Then
            Throw New ValidationException("Duplicate SCAC Value")
        End If

        Using _
            ltxTx As New Melsabex.Transactions.TxScope(TransactionScopeOption.Required)

            'Update value in carrier table
            If Melsabex.RALDERIA.DA.Carrier.Update(lngCarrierID, strCarrierName, strSCAC, bolActive, strDescription, strAddress, strCity, strState, strZip, strCountry, strPhone, strContact, strFax, intCountryID) = 1 Then
                htbEnumerator = htbLocationIDs.GetEnumerator()
                While htbEnumerator.MoveNext()
                    ' Value is an Object compared to text, a late-bound comparison that compiles
                    ' only with Option Strict off.
                    If htbEnumerator.Value = "new" Then
                        Melsabex.RALDERIA.DA.CarrierLocation.Insert(lngCarrierID, CType(CStr(htbEnumerator.Key), Long), Nothing)
                    ElseIf htbEnumerator.Value = "delete" Then
                        Melsabex.RALDERIA.DA.CarrierLocation.Delete(lngCarrierID, CType(CStr(htbEnumerator.Key), Long), Nothing)
                    End If
                End While
            End If
            ' Complete runs whether or not Update returned 1. When it did not, only the location
            ' loop is skipped.
            ltxTx.Complete()

        End Using

    End Sub

    ''' <summary>
    ''' Returns the new carrier ID. If Insert returns a non-positive value, that value is returned
    ''' and no locations are linked. Both name and SCAC are checked for duplicates, and only "new"
    ''' entries are used, since a carrier being inserted has no links to delete.
    ''' </summary>
    Public Overridable Function InsertNewCarrierInfo(ByVal strCarrierName As String _
                                            , ByVal strDescription As String _
                                            , ByVal strSCAC As String _
                                            , ByVal bolActive As Boolean _
                                            , ByVal strAddress As String _
                                            , ByVal strCity As String _
                                            , ByVal strState As String _
                                            , ByVal strZip As String _
                                            , ByVal strCountry As String _
                                            , ByVal strPhone As String _
                                            , ByVal strContact As String _
                                            , ByVal strFax As String _
                                            , ByVal htbLocationIDs As Hashtable _
                                            , ByVal intCountryID As Integer) As Integer

        Dim dstCarrier As New DataSet()
        Dim htbEnumerator As IDictionaryEnumerator
        Dim intCarrierIDPK As Integer

        dstCarrier = Melsabex.RALDERIA.DA.Carrier.CarrierDuplicateValidation(strCarrierName, strSCAC, "INSERT")
        ' Example: with "A'B" as the name, the filter becomes fdCarrierName='A''B'. A match throws
        ' before the TxScope opens.
        If dstCarrier.Tables(0).Select("fdCarrierName='" & Replace(strCarrierName, "'", "''") & "'").Length > 0 Then
            Throw New ValidationException("Duplicate Carrier Name")
        End If
        If dstCarrier.Tables(0).Select("fdSCAC='" & Replace(strSCAC, "'", "''") & "'").Length > 0 Then
            Throw New ValidationException("Duplicate SCAC Value")
        End If

        Using _
            ltxTx As New Melsabex.Transactions.TxScope(TransactionScopeOption.Required)

            'Insert value in carrier table
            intCarrierIDPK = Melsabex.RALDERIA.DA.Carrier.Insert(strCarrierName, strSCAC, bolActive, strDescription, strAddress, strCity, strState, strZip, strCountry, strPhone, strContact, strFax, intCountryID)
            If intCarrierIDPK > 0 Then
                htbEnumerator = htbLocationIDs.GetEnumerator()
                While htbEnumerator.MoveNext()
                    If htbEnumerator.Value = "new" Then
                        Melsabex.RALDERIA.DA.CarrierLocation.Insert(intCarrierIDPK, CType(CStr(htbEnumerator.Key), Long), Nothing)
                    End If
                End While
            End If
            ltxTx.Complete()
        End Using

        Return intCarrierIDPK

    End Function


#End Region

End Class
