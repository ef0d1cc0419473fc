''' <summary>
''' Friendly-name kind, stored as integer 0 (asset) or 1 (text).
''' </summary>
Public Enum e_FriendlyName_Type As Integer
    asset = 0
    text = 1
End Enum
