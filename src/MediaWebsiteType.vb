''' <summary>
''' How a site wants the comma-separated tags written in its submit address.
''' </summary>
Public Enum MediaTagsTypes
    MediaTagsTypesComma
    MediaTagsTypesSpaces
    MediaTagsTypesQuotes
End Enum

''' <summary>
''' One social bookmarking site: its name, its submit address with [[url]], [[title]], [[body]]
''' and [[tags]] placeholders, its tag format and its description limit (0 for none).
''' </summary>
Public Structure MediaWebsiteType
    Dim sName As String
    Dim sUrl As String
    Dim TagType As MediaTagsTypes
    Dim nTextLimit As Integer
End Structure
