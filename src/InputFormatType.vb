''' <summary>
''' None has no explicit value, so it is 0 and equals StringOfFullAndHalfSize; GetStringFormatType
''' returns only that value, FullSizeOnly and FullSizeKatakanaOnly.
''' </summary>
Friend Enum InputFormatType
    ' エラーなし
    None
    StringOfFullAndHalfSize = 0
    StringOfFullSizeOnly = 1
    StringOfFullSizeKatakanaOnly = 2
    StringOfFullSizeHiraganaOnly = 3
    StringOfHalfSizeBritishNumber = 4
    StringOfHalfSizeBritishNumberAndSign = 5
    StringOfHalfSizeNumber = 6
    StringOfHalfSizeNumberAndMinus = 7
    PositiveNumber = 8
    IntegralNumber = 9
    RealNumber = 10
    DateFormat = 11
    DateTimeFormat = 12
    Bool = 13
    ZipCode = 14
    MailAddress = 15
End Enum
