''' <summary>
''' Mode a page opens in, passed as the Mode query value (URLBuilder.VINDetailGetURL).
''' </summary>
Public Enum PageMode
    View
End Enum
