' Keeps one resolver per AppDomain in a shared table. The first AddSearchDirectory call for a
' domain creates that resolver and hooks the domain's AssemblyResolve event. Each directory is
' stored once, in the order it was added. When the runtime cannot find an assembly, the handler
' checks each directory in turn for a matching .dll and returns the first file whose full name
' equals the requested one.
#Region " Imports "

Imports System.IO
Imports System.Reflection
Imports System.Collections

#End Region

''' <summary>
''' This classes allows you to register supplemental directories
''' to search for assemblies not present in the GAC or the 
''' global application directory. 
''' This is an alternative to "just link to the file".
''' Use only when necessary.
''' </summary>
Public Class SupplementalAssemblyResolver

#Region " Data Members "

    Private m_objAppDomain As AppDomain

#End Region

#Region " New() "

    Private Sub New(ByVal objAppDomain As AppDomain)

        m_objAppDomain = objAppDomain

        m_objSearchDirectoryList = New ArrayList

        AddHandler m_objAppDomain.AssemblyResolve, AddressOf AppDomain_AssemblyResolve

    End Sub

#End Region

#Region " Functions "

    Private Sub Instance_AddSearchDirectory(ByVal strDirectory As String)
        If Not m_objSearchDirectoryList.Contains(strDirectory) Then
            m_objSearchDirectoryList.Add(strDirectory)
        End If
    End Sub

    Private Function AppDomain_AssemblyResolve(ByVal sender As Object, ByVal args As ResolveEventArgs) As System.Reflection.Assembly

        Dim strAssemblyName As String = args.Name.Split(",".ToCharArray)(0) & ".dll"

        For intIndex As Int32 = 0 To m_objSearchDirectoryList.Count - 1
            Dim strPath As String = Path.Combine(m_objSearchDirectoryList(intIndex), strAssemblyName)
            Try
                If File.Exists(strPath) Then
                    Dim objAssembly As Assembly = Assembly.LoadFile(strPath)
                    ' A file with the right name but a different version or key is still loaded
                    ' but not returned, and the search goes on to the next directory.
                    If objAssembly.FullName = args.Name Then
                        Return objAssembly
                    End If
                End If
            Catch ex As Exception
                'Suppress any load error and try the next directory
            End Try
        Next

        ' Returning Nothing leaves the load failure to the runtime's normal handling.
        Return Nothing

    End Function

#End Region

#Region " Shared Functions "

    Private Shared s_htbInstances As New Hashtable
    Private m_objSearchDirectoryList As ArrayList

    Public Shared Sub AddSearchDirectory(ByVal strDirectory As String)
        SupplementalAssemblyResolver.AddSearchDirectory(strDirectory, AppDomain.CurrentDomain)
    End Sub

    Public Shared Sub AddSearchDirectory(ByVal strDirectory As String, ByVal objAppDomain As AppDomain)
        Dim objResolver As SupplementalAssemblyResolver = Nothing
        ' Keyed by AppDomain, so a later call reuses the same instance and its event handler is
        ' not attached a second time.
        If s_htbInstances.Contains(objAppDomain) Then
            objResolver = DirectCast(s_htbInstances(objAppDomain), SupplementalAssemblyResolver)
        Else
            objResolver = New SupplementalAssemblyResolver(objAppDomain)
            s_htbInstances(objAppDomain) = objResolver
        End If
        objResolver.Instance_AddSearchDirectory(strDirectory)
    End Sub

#End Region

End Class
