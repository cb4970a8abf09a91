''' <summary>
''' Explicit values 1 to 4; no member has value 0.
''' </summary>
Friend Enum RSS_TYPE
    YAHOO = 1
    LIVEDOOR = 2
    YOUTUBE = 3
    NIKOVIDEO = 4
End Enum
