Imports System.Text.RegularExpressions
Imports System
Imports System.Collections
Imports System.Threading

Imports System.Web


''' <summary>
''' Builds quote-style HTML lines from a text: GetWords splits it into words, GetQuoteWords picks
''' evenly spaced words for templates from My.Settings, and the parameterless pickers choose a
''' numbered template by the current millisecond.
''' </summary>
Friend Class ValidationUtil

    ''' <summary>
    ''' Returns the quote lines, "&lt;br&gt;", then a line from quoteTemplateBase2 with strUrl
    ''' passed as both words, so any of its {0}, {1}, {0-ENC} or {1-ENC} placeholders receive the
    ''' URL.
    ''' </summary>
    Friend Shared Function GetQuoteWordsBase( _
                           ByVal strValue As String, ByVal strUrl As String) _
                            As String

        ' Quote lines from GetQuoteString already end in "<br>", so the extra one leaves an empty
        ' line before the link line; the zero-word text from quoteTemplateBase1 has no trailing
        ' break.
        Return GetQuoteWords(strValue) + "<br>" + GetQuoteString(My.Settings.quoteTemplateBase2, strUrl, strUrl)

    End Function

    ''' <summary>
    ''' Produces one to five quote lines, as set by quoteLines, joined by connecting phrases, with
    ''' words taken from fixed positions spread evenly over the list.
    ''' </summary>
    Private Shared Function GetQuoteWords(ByVal strValue As String) _
                             As String

        Dim wordSpacing As Integer '基本数点
        Dim position1 As Integer
        Dim position2 As Integer
        Dim position3 As Integer
        Dim position4 As Integer
        Dim position5 As Integer
        Dim position6 As Integer
        Dim position7 As Integer
        Dim position8 As Integer
        Dim position9 As Integer
        Dim position10 As Integer
        Dim position11 As Integer
        Dim position12 As Integer
        Dim position13 As Integer
        Dim position14 As Integer
        Dim words As ArrayList = GetWords(strValue)
        ' Counted before padding, so the spacing below is based on the real number of words.
        Dim strCount As Integer = words.Count
        ' With no words the quoteTemplateBase1 text is returned as is, unfilled and with no
        ' "<br>".
        If (strCount = 0) Then
            Return My.Settings.quoteTemplateBase1
        End If
        ' A single word is paired with the quoteTemplateBaseWord1 setting as second word, and
        ' quoteLines is ignored.
        If (strCount = 1) Then
            Return GetQuoteTemplate(CStr(words.Item(0)), My.Settings.quoteTemplateBaseWord1)
        End If
        ' Pads by repeating words from the start: the loop adds num + 1 items, giving 15, and each
        ' index read stays below the growing count. Example: A, B, C gives num 11 and twelve added
        ' items. Exactly 14 words need none, as the highest index read is 13.
        If (strCount < 14) Then
            Dim num As Integer = 14 - strCount
            For index As Integer = 0 To num
                words.Add(words.Item(index))
            Next
        End If
        ' Spacing is strCount \ 15, at least 1; positionK is spacing × k − 1 for k = 1
        ' to 14, the highest being 14 × spacing − 1, always below the count. Example: 45 words
        ' give spacing 3 and positions 2, 5 … 41; under 30 words give positions 0 to 13.
        wordSpacing = strCount \ 15
        If wordSpacing = 0 Then
            wordSpacing = 1
        End If
        position1 = wordSpacing * 1 - 1
        position2 = wordSpacing * 2 - 1
        position3 = wordSpacing * 3 - 1
        position4 = wordSpacing * 4 - 1
        position5 = wordSpacing * 5 - 1
        position6 = wordSpacing * 6 - 1
        position7 = wordSpacing * 7 - 1
        position8 = wordSpacing * 8 - 1
        position9 = wordSpacing * 9 - 1
        position10 = wordSpacing * 10 - 1
        position11 = wordSpacing * 11 - 1
        position12 = wordSpacing * 12 - 1
        position13 = wordSpacing * 13 - 1
        position14 = wordSpacing * 14 - 1
        Dim tmpStrResult As String = GetQuoteTemplate(CStr(words.Item(position1)), CStr(words.Item(position2)))
        ' Each block adds a phrase from one word and a quote line from the next two; quoteLines of
        ' 1 or less gives only the first line, and values above 5 stop at five.
        Dim blogLines As Integer = My.Settings.quoteLines - 1
        If (blogLines > 0) Then
            tmpStrResult = tmpStrResult + GetConnectWordTemplate(CStr(words.Item(position3))) + GetQuoteTemplate(CStr(words.Item(position4)), CStr(words.Item(position5)))
            blogLines = blogLines - 1
        End If
        If (blogLines > 0) Then
            tmpStrResult = tmpStrResult + GetConnectWordTemplate(CStr(words.Item(position6))) + GetQuoteTemplate(CStr(words.Item(position7)), CStr(words.Item(position8)))
            blogLines = blogLines - 1
        End If
        If (blogLines > 0) Then
            tmpStrResult = tmpStrResult + GetConnectWordTemplate(CStr(words.Item(position9))) + GetQuoteTemplate(CStr(words.Item(position10)), CStr(words.Item(position11)))
            blogLines = blogLines - 1
        End If
        If (blogLines > 0) Then
            tmpStrResult = tmpStrResult + GetConnectWordTemplate(CStr(words.Item(position12))) + GetQuoteTemplate(CStr(words.Item(position13)), CStr(words.Item(position14)))
            blogLines = blogLines - 1
        End If
        Return tmpStrResult
    End Function

    ''' <summary>
    ''' Fills a time-chosen connecting phrase with word1; no "&lt;br&gt;" is appended, so it runs
    ''' straight into the next quote line.
    ''' </summary>
    Private Shared Function GetConnectWordTemplate(ByVal word1 As String) As String
        Dim tmps As String
        ' Mod binds tighter than +, so the pause is Second + (Minute Mod 7) + 1, between 1 and 66
        ' milliseconds, moving on the millisecond the template pick reads.
        Thread.Sleep(DateTime.Now.Second + DateTime.Now.Minute Mod 7 + 1)
        tmps = GetConnectWordTemplate()

        ' Replaced before String.Format, which throws FormatException on "{0-ENC}" as it is not a
        ' valid format item.
        If tmps.Contains("{0-ENC}") Then
            tmps = tmps.Replace("{0-ENC}", HttpUtility.UrlEncode(word1))
        End If

        If tmps.Contains("{0}") Then
            Return String.Format(tmps, word1)
        Else
            Return tmps
        End If
    End Function

    ''' <summary>
    ''' Pauses 2 to 4 milliseconds, then fills a time-chosen quote template via GetQuoteString.
    ''' </summary>
    Private Shared Function GetQuoteTemplate(ByVal word1 As String, ByVal word2 As String) As String
        Thread.Sleep((DateTime.Now.Minute Mod 3) + 2)
        Return GetQuoteString(GetQuoteTemplate(), word1, word2)
    End Function

    ''' <summary>
    ''' Fills a template with two words and appends "&lt;br&gt;", substituting encoded placeholders
    ''' first. Without {0}, {1} is renamed {0} and only word2 is passed. Example: "{1}の{0}" with A
    ''' and B gives "BのA&lt;br&gt;".
    ''' </summary>
    Friend Shared Function GetQuoteString(ByVal tmpStr As String, ByVal word1 As String, ByVal word2 As String) As String
        Dim param1 As Boolean
        Dim param2 As Boolean
        If tmpStr.Contains("{0-ENC}") Then
            tmpStr = tmpStr.Replace("{0-ENC}", HttpUtility.UrlEncode(word1))
        End If
        If tmpStr.Contains("{1-ENC}") Then
            tmpStr = tmpStr.Replace("{1-ENC}", HttpUtility.UrlEncode(word2))
        End If
        param1 = tmpStr.Contains("{0}")
        param2 = tmpStr.Contains("{1}")
        If param1 Then
            If param2 Then
                Return String.Format(tmpStr, word1, word2) + "<br>"
            End If
            Return String.Format(tmpStr, word1) + "<br>"
        End If
        Return String.Format(tmpStr.Replace("{1}", "{0}"), word2) + "<br>"
    End Function

    ''' <summary>
    ''' Remainder r of Millisecond Mod 20 selects connectWordTemplate r + 1; a call at 437 ms
    ''' returns connectWordTemplate18.
    ''' </summary>
    Private Shared Function GetConnectWordTemplate() As String
        ' Millisecond runs 0 to 999 and 1000 divides by 20, so each remainder arises from exactly
        ' 50 values.
        Select Case DateTime.Now.Millisecond Mod 20
            Case 0
                Return My.Settings.connectWordTemplate1
            Case 1
                Return My.Settings.connectWordTemplate2
            Case 2
                Return My.Settings.connectWordTemplate3
            Case 3
                Return My.Settings.connectWordTemplate4
            Case 4
                Return My.Settings.connectWordTemplate5
            Case 5
                Return My.Settings.connectWordTemplate6
            Case 6
                Return My.Settings.connectWordTemplate7
            Case 7
                Return My.Settings.connectWordTemplate8
            Case 8
                Return My.Settings.connectWordTemplate9
            Case 9
                Return My.Settings.connectWordTemplate10
            Case 10
                Return My.Settings.connectWordTemplate11
            Case 11
                Return My.Settings.connectWordTemplate12
            Case 12
                Return My.Settings.connectWordTemplate13
            Case 13
                Return My.Settings.connectWordTemplate14
            Case 14
                Return My.Settings.connectWordTemplate15
            Case 15
                Return My.Settings.connectWordTemplate16
            Case 16
                Return My.Settings.connectWordTemplate17
            Case 17
                Return My.Settings.connectWordTemplate18
            Case 18
                Return My.Settings.connectWordTemplate19
            Case 19
                Return My.Settings.connectWordTemplate20
        End Select
        Return My.Settings.connectWordTemplate20
    End Function

    ''' <summary>
    ''' Remainder r of Millisecond Mod 60 selects quoteTemplate r + 1; 437 ms gives remainder 17 and
    ''' quoteTemplate18.
    ''' </summary>
    Private Shared Function GetQuoteTemplate() As String
        ' As 1000 is not a multiple of 60, remainders 0 to 39 arise from 17 millisecond values
        ' each and 40 to 59 from 16.
        Select Case DateTime.Now.Millisecond Mod 60
            Case 0
                Return My.Settings.quoteTemplate1
            Case 1
                Return My.Settings.quoteTemplate2
            Case 2
                Return My.Settings.quoteTemplate3
            Case 3
                Return My.Settings.quoteTemplate4
            Case 4
                Return My.Settings.quoteTemplate5
            Case 5
                Return My.Settings.quoteTemplate6
            Case 6
                Return My.Settings.quoteTemplate7
            Case 7
                Return My.Settings.quoteTemplate8
            Case 8
                Return My.Settings.quoteTemplate9
            Case 9
                Return My.Settings.quoteTemplate10
            Case 10
                Return My.Settings.quoteTemplate11
            Case 11
                Return My.Settings.quoteTemplate12
            Case 12
                Return My.Settings.quoteTemplate13
            Case 13
                Return My.Settings.quoteTemplate14
            Case 14
                Return My.Settings.quoteTemplate15
            Case 15
                Return My.Settings.quoteTemplate16
            Case 16
                Return My.Settings.quoteTemplate17
            Case 17
                Return My.Settings.quoteTemplate18
            Case 18
                Return My.Settings.quoteTemplate19
            Case 19
                Return My.Settings.quoteTemplate20
            Case 20
                Return My.Settings.quoteTemplate21
            Case 21
                Return My.Settings.quoteTemplate22
            Case 22
                Return My.Settings.quoteTemplate23
            Case 23
                Return My.Settings.quoteTemplate24
            Case 24
                Return My.Settings.quoteTemplate25
            Case 25
                Return My.Settings.quoteTemplate26
            Case 26
                Return My.Settings.quoteTemplate27
            Case 27
                Return My.Settings.quoteTemplate28
            Case 28
                Return My.Settings.quoteTemplate29
            Case 29
                Return My.Settings.quoteTemplate30
            Case 30
                Return My.Settings.quoteTemplate31
            Case 31
                Return My.Settings.quoteTemplate32
            Case 32
                Return My.Settings.quoteTemplate33
            Case 33
                Return My.Settings.quoteTemplate34
            Case 34
                Return My.Settings.quoteTemplate35
            Case 35
                Return My.Settings.quoteTemplate36
            Case 36
                Return My.Settings.quoteTemplate37
            Case 37
                Return My.Settings.quoteTemplate38
            Case 38
                Return My.Settings.quoteTemplate39
            Case 39
                Return My.Settings.quoteTemplate40
            Case 40
                Return My.Settings.quoteTemplate41
            Case 41
                Return My.Settings.quoteTemplate42
            Case 42
                Return My.Settings.quoteTemplate43
            Case 43
                Return My.Settings.quoteTemplate44
            Case 44
                Return My.Settings.quoteTemplate45
            Case 45
                Return My.Settings.quoteTemplate46
            Case 46
                Return My.Settings.quoteTemplate47
            Case 47
                Return My.Settings.quoteTemplate48
            Case 48
                Return My.Settings.quoteTemplate49
            Case 49
                Return My.Settings.quoteTemplate50
            Case 50
                Return My.Settings.quoteTemplate51
            Case 51
                Return My.Settings.quoteTemplate52
            Case 52
                Return My.Settings.quoteTemplate53
            Case 53
                Return My.Settings.quoteTemplate54
            Case 54
                Return My.Settings.quoteTemplate55
            Case 55
                Return My.Settings.quoteTemplate56
            Case 56
                Return My.Settings.quoteTemplate57
            Case 57
                Return My.Settings.quoteTemplate58
            Case 58
                Return My.Settings.quoteTemplate59
            Case 59
                Return My.Settings.quoteTemplate60
        End Select
        Return My.Settings.quoteTemplate60
    End Function

    ''' <summary>
    ''' Splits text into runs of full-width katakana or of kanji, keeping runs of three or more
    ''' characters; any other character, such as hiragana, Latin letters or spaces, ends the run and
    ''' is discarded.
    ''' </summary>
    Private Shared Function GetWords(ByVal strValue As String) _
                            As ArrayList


        ' 変数を宣言
        Dim words As ArrayList = New ArrayList
        Dim word As String
        Dim beforeType As InputFormatType
        Dim thisType As InputFormatType
        Dim length As Integer

        ' 変数を初期化
        beforeType = InputFormatType.StringOfFullAndHalfSize
        ' strValue must not be Nothing, since Length is read unchecked.
        length = strValue.Length
        word = ""
        ' Example: "アクション映画です" adds "アクション" when 映 starts a kanji run; "映画" is dropped at で as two
        ' characters are too few.
        For index As Integer = 0 To length - 1
            Dim tmpChar As String = strValue.Chars(index)
            ' 指定された文字列の型を取得
            thisType = GetStringFormatType(tmpChar)

            ' Only katakana or kanji of the same type as the previous character extend the word;
            ' beforeType starts as the other type, so the first character takes the else branch.
            If thisType = beforeType AndAlso thisType <> InputFormatType.StringOfFullAndHalfSize Then
                word += tmpChar
            Else

                If word.Length > 2 Then
                    words.Add(word)
                End If

                If thisType = InputFormatType.StringOfFullAndHalfSize Then
                    word = ""
                Else
                    word = tmpChar
                End If
                beforeType = thisType
            End If

        Next
        ' A run that reaches the end of the text is kept as well.
        If word.Length > 2 Then
            words.Add(word)
        End If
        Return words
    End Function

    ''' <summary>
    ''' Classifies one character: full-width katakana or ー as StringOfFullSizeKatakanaOnly, a CJK
    ''' unified ideograph (kanji) as StringOfFullSizeOnly, anything else as StringOfFullAndHalfSize.
    ''' </summary>
    Private Shared Function GetStringFormatType(ByVal strValue As String) _
                            As InputFormatType


        ' 既定はフルサイズ&ハーフサイズとする
        Dim StringFormatType As InputFormatType = InputFormatType.StringOfFullAndHalfSize

        If String.IsNullOrEmpty(strValue) Then
            ' 文字列が null 又は空文字の場合
            Return StringFormatType
        End If

        '正規表現クラス
        Dim regexObj As Regex = Nothing

        '正規表現文字列
        Dim regexString As String = Nothing

        ' 全角カナのみの場合
        regexString = "^[ァ-ヶー]*$"
        ' The anchored pattern with * would also match an empty string, already handled above.
        regexObj = New Regex(regexString)
        If regexObj.Match(strValue, 0).Success = True Then
            Return InputFormatType.StringOfFullSizeKatakanaOnly
        End If

        ' 全角漢字のみの場合
        regexString = "^\p{IsCJKUnifiedIdeographs}*$"
        regexObj = New Regex(regexString)
        If regexObj.Match(strValue, 0).Success = True Then
            Return InputFormatType.StringOfFullSizeOnly
        End If

        Return StringFormatType

    End Function
End Class
