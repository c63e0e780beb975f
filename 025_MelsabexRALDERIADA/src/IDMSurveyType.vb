Imports Melsabex.Data

Public Class IDMSurveyType
    Const APP_RALDERIA As String = "RALDERIA"

    'Procedure Name:		FetchAll
    'Description:  	        Returns all data from IDMSurveyType into a SqlDataReader
    'Procedures referenced:   spIDMSurveyTypeFetchAll
    'Tables referenced:		IDMSurveyType
    '----------------------------------------------------------------------------------
    'Date	    Reason
    ' 1/29/2008  Initial release.
    '----------------------------------------------------------------------------------
    Public Shared Function FetchAll(Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        ' Sends no parameters. With the default SqlDataReader result, the caller must close the
        ' reader to release its connection.
        Return SqlData.GetData(APP_RALDERIA, "spIDMSurveyTypeFetchAll", Nothing, ResultSetType)
    End Function

End Class
