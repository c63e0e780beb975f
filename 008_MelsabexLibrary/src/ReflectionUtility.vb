#Region " Imports "

Imports System.Reflection
Imports System.Text

#End Region

''' <summary>
''' This class offers methods to simplify common reflection scenarios.
''' </summary>
Public Class ReflectionUtility

#Region " Functions "

    ''' <summary>
    ''' Indicates whether the two property information objects are equivalent.
    ''' </summary>
    Public Shared Function PropertiesEquivalent(ByVal objProperty1 As System.Reflection.PropertyInfo, ByVal objProperty2 As System.Reflection.PropertyInfo) As Boolean

        'Determine if the property names are the same.
        If objProperty1.Name <> objProperty2.Name Then
            ' DeclaringType is never compared, so matching properties on unrelated types still
            ' count as equivalent.
            Return False
        End If

        'Determine if the property types are the same.
        If objProperty1.PropertyType IsNot objProperty2.PropertyType Then
            Return False
        End If

        'Now determine if the index parameters are of the same number
        'and type.
        'This is important to distinguish between properties with varying index parameters.

        Dim objIndexParameters1 As System.Reflection.ParameterInfo() = objProperty1.GetIndexParameters
        Dim objIndexParameters2 As System.Reflection.ParameterInfo() = objProperty2.GetIndexParameters

        'Make sure that both have the same number of arguments
        If objIndexParameters1.Length <> objIndexParameters2.Length Then
            Return False
        End If

        ' Index parameters are matched by position and type only, and parameter names are
        ' ignored. Two non-indexed properties both have zero-length arrays and pass.
        For intIndex As Int32 = 0 To objIndexParameters1.Length - 1
            If objIndexParameters1(intIndex).ParameterType IsNot objIndexParameters2(intIndex).ParameterType Then
                Return False
            End If
        Next
        Return True

    End Function

    Public Shared Function GetAppDomainAssemblyInformation() As String

        Dim builder As New StringBuilder("")

        Dim objAssemblyName As AssemblyName

        Dim objAppDomainEntryAssembly As Assembly

        objAppDomainEntryAssembly = Assembly.GetEntryAssembly()

        Dim strAppDomainHeader = ""
        If Not IsNothing(objAppDomainEntryAssembly) Then

            objAssemblyName = objAppDomainEntryAssembly.GetName()

            strAppDomainHeader = String.Format("{0} ver. {1} - ", objAssemblyName.Name, objAssemblyName.Version)
        Else
            strAppDomainHeader = String.Format("{0} - ", System.AppDomain.CurrentDomain.FriendlyName)
        End If

        builder.AppendFormat("{0}Assemblies in the executing AppDomain: ", strAppDomainHeader)

        builder.AppendLine()


        Dim arrAssemblies As Assembly() = System.AppDomain.CurrentDomain.GetAssemblies()

        For Each objAssembly As Assembly In arrAssemblies

            ' ToUpper makes the filter case-insensitive, so any assembly whose simple name
            ' contains "melsabex" in any casing is listed.
            If objAssembly.GetName.Name.ToUpper.Contains("MELSABEX") Then

                objAssemblyName = objAssembly.GetName

                With builder
                    .AppendFormat("{0}", objAssemblyName.Name)
                    .AppendFormat(", Ver: {0}", objAssemblyName.Version)
                    .AppendFormat(", GAC: {0}", objAssembly.GlobalAssemblyCache)
                    .AppendFormat(", ReflectionOnly: {0}", objAssembly.ReflectionOnly)
                    .AppendLine()
                    .AppendFormat(" CodeBase: {0}", objAssemblyName.CodeBase)
                    .AppendLine()
                    ' Only the Location line is skipped when it throws, so the entry still
                    ' shows name, version, GAC flag and CodeBase.
                    Try
                        .AppendFormat(" Loaded Path: {0}", objAssembly.Location)
                        .AppendLine()
                    Catch ex As Exception
                        'Do not show potential security violation,
                        'in partial trust scenarios.
                    End Try
                End With

            End If

        Next

        Return builder.ToString

    End Function

#End Region

End Class
