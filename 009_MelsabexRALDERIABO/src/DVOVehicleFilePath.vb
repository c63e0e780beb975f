' Stores and removes file attachments for a vehicle. Insert asks the enterprise file path store
' for a new path and id by user and file type, saves the upload there and links the path id to the
' vehicle, all within one transaction scope. Delete looks up the stored name by path id, then
' removes the path record, the vehicle link and the file.
Imports Melsabex.RALDERIA.DA
Imports Melsabex.RALDERIA.DA.DVOVehicleFilePath
Imports Melsabex.EnterpriseOptions.DA.Administration
Imports System.IO

Public Class DVOVehicleFilePath

    ''' <summary>
    ''' fupFileUpload is late-bound, so it must expose FileName and PostedFile.SaveAs at run time.
    ''' Example: a name ending in .PDF gives type pdf.
    ''' </summary>
    Public Sub Insert(ByVal intVehicleID As Integer, ByVal intUSerID As Integer, ByVal strDescription As String, ByRef fupFileUpload As Object)
        Using objTX As New Melsabex.Transactions.TxScope(System.Transactions.TransactionScopeOption.Required)

            Dim strType As String = Path.GetExtension(fupFileUpload.FileName).ToLower.Replace(".", "")
            Dim objHashtable As Hashtable = Melsabex.EnterpriseOptions.DA.FilePath.FilePathFetchNew(intUSerID, strType)

            Dim strFileName As String = CType(objHashtable("@FileName"), String)
            Dim intFilePathID As Integer = CType(objHashtable("@FilePathID"), Integer)

            Dim strFolder As String = Path.GetDirectoryName(strFileName)
            If Not Directory.Exists(strFolder) Then Directory.CreateDirectory(strFolder)

            ' The file write is not enlisted in the transaction, so the saved file is deleted
            ' here when the link insert fails.
            fupFileUpload.PostedFile.SaveAs(strFileName)

            Try
                Melsabex.RALDERIA.DA.DVOVehicleFilePath.Insert(intVehicleID, intFilePathID, strDescription)
            Catch
                File.Delete(strFileName)
                Throw
            End Try

            objTX.Complete()

        End Using

    End Sub

    Public Sub Delete(ByVal intVehicleID As Integer, ByVal intFilePathID As Integer)
        Dim strFileName As String = CType(Melsabex.EnterpriseOptions.DA.FilePath.FetchByFilePathID(intFilePathID)("@RETURN_VALUE"), String)

        ' An empty name skips both record deletes as well as the file delete.
        If strFileName <> "" Then
            Using objTX As New Melsabex.Transactions.TxScope(System.Transactions.TransactionScopeOption.Required)
                Melsabex.EnterpriseOptions.DA.FilePath.FilePathDelete(intFilePathID)
                Melsabex.RALDERIA.DA.DVOVehicleFilePath.Delete(intVehicleID, intFilePathID)
                ' The file is removed before Complete, and the deletion is not undone if the scope
                ' fails to complete.
                File.Delete(strFileName)
                objTX.Complete()
            End Using
        End If

    End Sub

End Class
