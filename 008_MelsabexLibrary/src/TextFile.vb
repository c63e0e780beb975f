#Region " Imports "
Imports System.Collections.Generic
Imports System.Text
Imports System.IO
Imports System.Data
Imports System.Data.Common
Imports System.Data.SqlClient
#End Region

''' <summary>
''' Use this class to read or write to an Ascii file.
''' </summary>
Public Class TextFile
#Region " Data Members "
	''' <summary>
	''' Full path to the file to open or create.
	''' </summary>
	Private m_strPath As String

	''' <summary>
	''' Name of the file to be opened or created
	''' </summary>
	Private m_strFileName As String

	''' <summary>
	''' Indicates whether the file should be created, always or
	''' simply have more rows appended to it.
	''' </summary>
	Private m_blnAppend As Boolean = False

	''' <summary>
	''' String to be inserted between each column in data source.
	''' By, default, we'll use a comma.  This is useful when creating
	''' a simple CSV file.
	''' </summary>
	Private m_strColumnDelimiter As String

	''' <summary>
	''' String to be inserted between each row in data source.
	''' By default, we'll use carriage return.
	''' </summary>
	Private m_strRowDelimeter As String

	''' <summary>
	''' Boolean to determine if we want to write column header at the
	''' beginning of the file. We'll get this fromt eh fdColumnHeaderText field
	''' in tblDataFields.
	''' </summary>
	Private m_blnWriteColumnHeader As Boolean

#End Region

#Region " New "

	Public Sub New()
		' These defaults give a comma-separated file with one record per line and no header
		' row.
		m_strRowDelimeter = vbNewLine
		m_strColumnDelimiter = ","
           m_blnWriteColumnHeader = False
	End Sub

#End Region

#Region " Properties "

	''' <summary>
	''' File's full path
	''' </summary>
	Public Property Path() As String
		Get
			Return m_strPath
		End Get
		Set(value As String)
			' Path and FileName are both trimmed on set, and Open joins them with a backslash.
			m_strPath = Trim(value)
		End Set
	End Property

	''' <summary>
	''' File name
	''' </summary>
	Public Property FileName() As String
		Get
			Return m_strFileName
		End Get
		Set(value As String)
			m_strFileName = Trim(value)
		End Set
	End Property

	''' <summary>
	''' Indicates if the new information should be appended to 
	''' an existing file.
	''' </summary>
	Public Property Append() As Boolean
		Get
			Return m_blnAppend
		End Get
		Set(value As Boolean)
			' False makes Open overwrite any existing file, while True adds to its end.
			m_blnAppend = value
		End Set
	End Property

	''' <summary>
	''' The character string to separate columns
	''' </summary>
	Public Property ColumnDelimiter() As String
		Get
			Return m_strColumnDelimiter
		End Get
		Set(value As String)
			' Format replaces this string inside field values with a space, so a value cannot
			' split a column.
			m_strColumnDelimiter = value
		End Set
	End Property

	''' <summary>
	''' String to be inserted between each row in data source.
	''' By default, we'll use carriage return.
	''' </summary>
	Public Property RowDelimiter() As String
		Get
			Return m_strRowDelimeter
		End Get
		Set(value As String)
			' Format also replaces this string inside field values with a space, so a value
			' cannot split a record.
			m_strRowDelimeter = value
		End Set
	End Property

       Public Property WriteColumnHeader() As Boolean
           Get
               Return m_blnWriteColumnHeader
           End Get
           Set(value As Boolean)
               m_blnWriteColumnHeader = value
           End Set
       End Property

#End Region

#Region " Public Methods "

       ''' <summary>
       ''' Open or create a new text file
       ''' </summary>
       Public Function Open() As StreamWriter

           ' Missing folders along Path are created, parents included, before the file is opened.
           ' The caller owns the returned writer and must close it.
           Dim strPath As String = m_strPath

           'Verify that the directory exists
           If Not Directory.Exists(strPath) Then
               Directory.CreateDirectory(strPath)
           End If

           'Add backslash
           If Right(strPath, 1) <> "\" Then
               strPath = strPath & "\"
           End If

           'Open/create new file
           Return New StreamWriter(strPath & m_strFileName, m_blnAppend)

       End Function

       ''' <summary>
       ''' Write data to file.
       ''' </summary>
       Public Sub Write(ByVal strData As String)
           ' Each call opens and closes the file, so with Append False every call replaces what
           ' the previous call wrote.
           Dim objFile As StreamWriter
           Try
               objFile = Open()
               objFile.Write(strData)
           Finally
               Try
                   If Not objFile Is Nothing Then
                       objFile.Close()
                   End If
               Catch ex As Exception
                   'Suppress any error that might occur if the memory has been garbage collected, etc.
               End Try

           End Try

       End Sub

       ''' <summary>
       ''' Export a datasource to a text file. 
       ''' </summary>
       ''' <param name="drdDataSource">Data Reader as the datasource for our export information</param>
       ''' <param name="dtbDataFields">Datatable as the field list to be export</param>
       Public Sub Write(ByRef drdDataSource As SqlDataReader, ByRef dtbDataFields As DataTable)

           Dim strData As String
           Dim objFile As StreamWriter
           ' A Nothing source writes nothing and does not create the file.
           If Not drdDataSource Is Nothing Then
               Try
                   ' Finally closes the writer even when a read or format step fails, and the
                   ' exception still propagates to the caller.
                   objFile = Open()

                   'Write the Column Header Text or Name
                   If m_blnWriteColumnHeader Then
                       For Each row As DataRow In dtbDataFields.Rows
                           ' dtbDataFields drives both header and data. Each of its rows needs
                           ' fdColumnHeaderText, fdDataFieldName, fdFormatString, fdDataPrefix
                           ' and fdDataSuffix, and its row order becomes the column order.
                           strData = strData & row("fdColumnHeaderText") & m_strColumnDelimiter
                       Next
                       ' strData is passed ByRef and cleared by the row writer, so each record
                       ' starts from an empty buffer.
                       Write(strData, objFile)
                   End If

                   Do While drdDataSource.Read
                       For Each row As DataRow In dtbDataFields.Rows
                           ' fdDataFieldName names the reader column to read, and the value goes
                           ' through Format before the delimiter is added.
                           strData = strData & Format(drdDataSource.Item(row("fdDataFieldName")), row("fdFormatString"), row("fdDataPrefix"), row("fdDataSuffix")) & m_strColumnDelimiter
                       Next
                       Write(strData, objFile)
                   Loop

               Finally
                   Try
                       If Not objFile Is Nothing Then
                           objFile.Close()
                       End If
                   Catch ex As Exception
                       'Suppress any error that might occur if the memory has been garbage collected, etc.
                   End Try

               End Try
           End If

       End Sub


       ''' <summary>
       ''' Export a datasource to a text file. 
       ''' </summary>
       ''' <param name="dtbDataSource">Datatable as the datasource for our export information</param>
       ''' <param name="dtbDataFields">Datatable as the field list to be export</param>
       Public Sub Write(ByRef dtbDataSource As DataTable, ByRef dtbDataFields As DataTable)

           Dim strData As String
           Dim objFile As StreamWriter
           If Not dtbDataSource Is Nothing Then
               Try
                   ' This produces the same layout as the reader overload, but iterates rows
                   ' already loaded in memory.
                   objFile = Open()

                   'Write the Column Header Text
                   If m_blnWriteColumnHeader Then
                       For Each row As DataRow In dtbDataFields.Rows
                           strData = strData & row("fdColumnHeaderText") & m_strColumnDelimiter
                       Next
                       Write(strData, objFile)
                   End If

                   'Loop through the datatable and export the data fields as defined
                   For Each rowDetail As DataRow In dtbDataSource.Rows
                       For Each rowField As DataRow In dtbDataFields.Rows
                           strData = strData & Format(rowDetail.Item(rowField("fdDataFieldName")), rowField("fdFormatString"), rowField("fdDataPrefix"), rowField("fdDataSuffix")) & m_strColumnDelimiter
                       Next
                       Write(strData, objFile)
                   Next
               Finally
                   Try
                       If Not objFile Is Nothing Then
                           objFile.Close()
                       End If
                   Catch ex As Exception
                       'Suppress any error that might occur if the memory has been garbage collected, etc.
                   End Try
               End Try
           End If
       End Sub

       ''' <summary>
       ''' Format data field with prefix, string format and suffix. Use the vbtCrLf in the prefix to control the output format.
       ''' </summary>
       ''' <param name="objValue">Value</param>
       ''' <param name="objFormatString">The format string to be used on the value of this field.</param>
       ''' <param name="objDataPrefix">The prefix string of this field.</param>
       ''' <param name="objDataSuffix">The suffix string of this field</param>
       ''' <returns>String</returns>
       Private Function Format(ByVal objValue As Object, ByVal objFormatString As Object, ByVal objDataPrefix As Object, ByVal objDataSuffix As Object) As String
           Dim strOutput As String = String.Empty

           ' A DBNull value yields an empty field, and its prefix and suffix are skipped as well.
           If Not IsDBNull(objValue) Then
               strOutput = objValue

               ' A DBNull or blank format string leaves the value's default string form.
               ' Otherwise Strings.Format applies it, e.g. 3.5 with "0.00" gives "3.50".
               If Not IsDBNull(objFormatString) AndAlso Trim(objFormatString) <> String.Empty Then
                   strOutput = Strings.Format(objValue, objFormatString)
               End If
               'Add prefix and suffix
               strOutput = Utility.DeNullString(objDataPrefix, "") & strOutput & Utility.DeNullString(objDataSuffix, "")

               'We should not have row delimiter and column delimiter. This will interfere with output format.
               strOutput = Replace(strOutput, RowDelimiter, " ")
               ' Both replacements run after the prefix and suffix are added, so those are
               ' subject to them too. With a comma delimiter, "a,b" becomes "a b".
               strOutput = Replace(strOutput, ColumnDelimiter, " ")
           End If

           Return strOutput
       End Function

       ''' <summary>
       ''' Write the strData into the file and reset it
       ''' </summary>
       Private Sub Write(ByRef strData As String, ByRef objFile As StreamWriter)

           'Take away the last column delimiter
           strData = Mid(strData, 1, Len(strData) - Len(m_strColumnDelimiter))

           'Add the row delimiter
           strData = strData & m_strRowDelimeter

           ' A record is the fields joined by the column delimiter with the trailing delimiter
           ' dropped, then the row delimiter, e.g. "a,b," becomes "a,b" plus vbNewLine.
           objFile.Write(strData)

           'Clear the variable
           strData = String.Empty
       End Sub

       ''' <summary>
       ''' Read data from a text file
       ''' </summary>
       ''' <returns>DataTable of Records</returns>
       Public Function Read() As DataTable

       End Function

#End Region
       ''' <summary>
       ''' Every reader column is written raw in ordinal order, with no header, no Format call and
       ''' no delimiter replacement. The whole result is built in memory and written once.
       ''' </summary>
       Public Sub Write(ByRef drdDataSource As SqlDataReader)
           Dim objFile As StreamWriter
           Try
               Dim sbData As New StringBuilder()
               objFile = Open()
               Dim intColumn As Integer
               Dim intLastColumn As Integer = drdDataSource.FieldCount - 1
               With drdDataSource
                   'Loop through each row
                   While .Read
                       'Loop through each column
                       For intColumn = 0 To intLastColumn
                           ' The delimiter goes only between columns, so three columns give
                           ' "a,b,c" with no trailing delimiter.
                           sbData.Append(drdDataSource.Item(intColumn) & IIf(intColumn < intLastColumn, m_strColumnDelimiter, ""))
                       Next
                       sbData.Append(m_strRowDelimeter)
                   End While
               End With
               objFile.Write(sbData.ToString)

           Finally
               Try
                   If Not objFile Is Nothing Then
                       objFile.Close()
                   End If
               Catch ex As Exception
                   'Suppress any error that might occur if the memory has been garbage collected, etc
               End Try

           End Try


       End Sub

End Class
