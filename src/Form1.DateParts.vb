' Matches a filename against a date template taken from ComboBox7 and pulls out the day, month and
' year text plus whatever comes before and after the match. GetDateParts first splits the template
' into literal tokens and runs of d, m and y. It then slides along the filename looking for a
' position where every token matches in order, using CheckDateNum to test digit runs. Results go
' to form-level fields (sDayPart, sMonthPart, sYearPart, sPrePart, sPostPart and the day and month
' name fields), which are cleared on entry, so after a call they hold only values found in that
' call. The cursor advances by the length of the name fields after the Find…Text helpers report a
' match, so those helpers must fill the name fields.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when the whole template matched somewhere in sFilename. TemplateTok has slots 0
    ''' to 12, and at most 12 tokens are accepted, so at least one slot past the last token always
    ''' stays empty; the matching loop uses that empty slot as its end marker.
    ''' </summary>
    Private Function GetDateParts(ByVal sFilename As String) As Boolean
        Dim sSearchPattern As String = ComboBox7.Text
        Dim nLength As Integer = 1
        Dim nMaxTokens As Integer = 12
        Dim TemplateTok(nMaxTokens) As String
        Dim nThisToken, nNextToken, nNextY, nNextM, nNextD As Integer
        Dim nMinimum As Integer
        Dim sTemplateChar, sLengthChar As String
        Dim nTokenCount As Integer
        Dim nMaxToken As Integer
        Dim bMoreTokens, bMatch As Boolean

        ' Clearing the form-level results first means nothing from an earlier filename survives
        ' into this call's results.
        sLongMonthName = ""
        sShortMonthName = ""
        sLongDayName = ""
        sShortDayName = ""
        sDayPart = ""
        sMonthPart = ""
        sYearPart = ""
        sPrePart = ""
        sPostPart = ""

        sLengthChar = ""

        ' Every slot starts empty so that TemplateTok(nMaxToken) reads as "" and stops the
        ' matching loop.
        For nThisToken = 0 To nMaxTokens
            TemplateTok(nThisToken) = ""
        Next nThisToken

        ' First get the tokens from the SearchPattern
        nThisToken = 1
        nNextY = 0
        nNextM = 0
        nNextD = 0
        nTokenCount = 0
        nMinimum = 0
        bMoreTokens = True
        bMatch = False
        ' Leading text is collected by walking forward until the first d, m or y, in either case.
        ' The test uses < so the final character is never examined here; for an all-literal
        ' template such as "abc" this stops at 3 and stores "ab", and the second loop then takes
        ' "c" as its own literal token.
        While nThisToken < Len(sSearchPattern) And bMoreTokens

            ' Get any leading text
            sTemplateChar = Mid(sSearchPattern, nThisToken, 1)
            Select Case sTemplateChar.ToLower
                Case "d", "m", "y"
                    bMoreTokens = False
                Case Else
                    nThisToken = nThisToken + 1
            End Select
        End While
        ' Only a template that does not start with a date letter gets a leading literal token, so
        ' token 0 may be either a literal or a date field.
        If nThisToken > 1 Then
            TemplateTok(nTokenCount) = Mid(sSearchPattern, 1, nThisToken - 1)
            nTokenCount = nTokenCount + 1
        End If

        bMoreTokens = True
        While nThisToken <= Len(sSearchPattern) And bMoreTokens
            ' Runs are taken longest first, so "yyyy" becomes one token, not two "yy" tokens, and
            ' "mmmmm" becomes "mmmm" then "m". Single "d" and "m" are tokens, but a lone "y" has
            ' no branch and goes to the literal branch. Example: "pic_yyyy-mm" yields "pic_",
            ' "yyyy", "-" and "mm".
            If Mid(sSearchPattern, nThisToken, 4).ToLower = "dddd" Or Mid(sSearchPattern, nThisToken, 4).ToLower = "mmmm" Or Mid(sSearchPattern, nThisToken, 4).ToLower = "yyyy" Then
                TemplateTok(nTokenCount) = Mid(sSearchPattern, nThisToken, 4)
                nTokenCount = nTokenCount + 1
                nThisToken = nThisToken + 4
            ElseIf Mid(sSearchPattern, nThisToken, 3).ToLower = "ddd" Or Mid(sSearchPattern, nThisToken, 3).ToLower = "mmm" Or Mid(sSearchPattern, nThisToken, 3).ToLower = "yyy" Then
                TemplateTok(nTokenCount) = Mid(sSearchPattern, nThisToken, 3)
                nTokenCount = nTokenCount + 1
                nThisToken = nThisToken + 3
            ElseIf Mid(sSearchPattern, nThisToken, 2).ToLower = "dd" Or Mid(sSearchPattern, nThisToken, 2).ToLower = "mm" Or Mid(sSearchPattern, nThisToken, 2).ToLower = "yy" Then
                TemplateTok(nTokenCount) = Mid(sSearchPattern, nThisToken, 2)
                nTokenCount = nTokenCount + 1
                nThisToken = nThisToken + 2
            ElseIf Mid(sSearchPattern, nThisToken, 1).ToLower = "d" Or Mid(sSearchPattern, nThisToken, 1).ToLower = "m" Then
                TemplateTok(nTokenCount) = Mid(sSearchPattern, nThisToken, 1)
                nTokenCount = nTokenCount + 1
                nThisToken = nThisToken + 1
            Else
                ' Other characters, so grab
                nNextY = InStr(Mid(sSearchPattern, nThisToken), "y", CompareMethod.Text)
                If nNextY = 0 Then nNextY = 9999
                nNextM = InStr(Mid(sSearchPattern, nThisToken), "m", CompareMethod.Text)
                If nNextM = 0 Then nNextM = 9999
                nNextD = InStr(Mid(sSearchPattern, nThisToken), "d", CompareMethod.Text)
                If nNextD = 0 Then nNextD = 9999
                If nNextM < nNextY Then
                    nMinimum = nNextM
                Else
                    nMinimum = nNextY
                End If
                If nMinimum > nNextD Then
                    nMinimum = nNextD
                End If
                ' nMinimum is the 1-based offset of the nearest date letter in the rest of the
                ' template. In "-mm-dd", nMinimum is 2, so the literal "-" is stored and the
                ' cursor moves onto the "m". With no date letter left, the rest of the template
                ' is the last token.
                If nThisToken + nMinimum - 1 <= Len(sSearchPattern) Then
                    TemplateTok(nTokenCount) = Mid(sSearchPattern, nThisToken, nMinimum - 1)
                    nTokenCount = nTokenCount + 1
                    nThisToken = nMinimum + nThisToken - 1
                Else
                    ' No date letter remains, so nMinimum is 9999 and the test above fails; the
                    ' rest is stored and the cursor jumps past the end to finish the loop.
                    TemplateTok(nTokenCount) = Mid(sSearchPattern, nThisToken)
                    nTokenCount = nTokenCount + 1
                    nThisToken = Len(sSearchPattern) + 1
                End If
            End If
            ' A thirteenth token fills the last slot, so tokenising stops here and the check below
            ' turns that into a failed match.
            If nTokenCount > nMaxTokens Then
                bMoreTokens = False
            End If
        End While

        ' nMaxToken is the token count, so TemplateTok(nMaxToken) is the first empty slot; for
        ' "pic_yyyy-mm" it is 4.
        nMaxToken = nTokenCount
        If nMaxToken > nMaxTokens Then
            bMoreTokens = False
            bMatch = False
        Else
            bMoreTokens = True
            bMatch = True
        End If
        ' The scan restarts at token 0, and nNextToken is the 1-based cursor into sFilename.
        nTokenCount = 0

        nNextToken = 1
        ' Each pass tests the current token at the cursor. A hit moves the cursor past the matched
        ' text, and for token 0 everything before the hit becomes sPrePart. A miss on token 0
        ' slides the cursor one character. A miss on a later token resets to token 0 without
        ' moving the cursor back, so the next try starts where the miss happened. Part fields set
        ' during an attempt that later misses keep their values until a later hit overwrites them.
        While nNextToken <= Len(sFilename) And bMoreTokens
            If TemplateTok(nTokenCount).ToLower = "dddd" Then
                ' A return of 0 counts as a hit, and the cursor then moves on by
                ' Len(sLongDayName).
                If FindLongDayText(Mid(sFilename, nNextToken), TemplateTok(nTokenCount)) = 0 Then
                    If nTokenCount = 0 Then sPrePart = Mid(sFilename, 1, nNextToken - 1)
                    nTokenCount = nTokenCount + 1
                    nNextToken = nNextToken + Len(sLongDayName)
                    bMatch = True
                ElseIf nTokenCount = 0 Then
                    nNextToken = nNextToken + 1
                Else
                    nTokenCount = 0
                    bMatch = False
                End If

            ElseIf TemplateTok(nTokenCount).ToLower = "ddd" Then
                ' As above, a return of 0 is a hit, and sShortDayName must hold the matched text
                ' because its length moves the cursor.
                If FindShortDayText(Mid(sFilename, nNextToken), TemplateTok(nTokenCount)) = 0 Then
                    If nTokenCount = 0 Then sPrePart = Mid(sFilename, 1, nNextToken - 1)
                    nTokenCount = nTokenCount + 1
                    nNextToken = nNextToken + Len(sShortDayName)
                    bMatch = True
                ElseIf nTokenCount = 0 Then
                    nNextToken = nNextToken + 1
                Else
                    nTokenCount = 0
                    bMatch = False
                End If

            ElseIf TemplateTok(nTokenCount).ToLower = "dd" Then
                nLength = 0
                If nTokenCount < nMaxToken Then
                    ' sLengthChar is the first letter of the following token; for the last token
                    ' it is empty, and the following slot is empty anyway.
                    sLengthChar = Mid(TemplateTok(nTokenCount + 1), 1, 1).ToLower
                Else
                    sLengthChar = ""
                End If
                ' Only two digits that lie wholly inside the name give a length of 2; anything
                ' else is a miss.
                If CheckDateNum(sFilename, nNextToken, 2, sLengthChar) Then nLength = 2
                If nLength > 0 Then
                    ' Only 1 to 31 passes and the month is not consulted, so "31" passes whatever
                    ' the month, while "00" or "32" is a miss.
                    If CInt(Mid(sFilename, nNextToken, nLength)) >= 1 And Mid(sFilename, nNextToken, nLength) <= 31 Then
                        sDayPart = Mid(sFilename, nNextToken, nLength)
                        If nTokenCount = 0 Then sPrePart = Mid(sFilename, 1, nNextToken - 1)
                        nTokenCount = nTokenCount + 1
                        nNextToken = nNextToken + nLength
                        bMatch = True
                    ElseIf nTokenCount = 0 Then
                        nNextToken = nNextToken + 1
                    Else
                        nTokenCount = 0
                        bMatch = False
                    End If
                ElseIf nTokenCount = 0 Then
                    nNextToken = nNextToken + 1
                Else
                    nTokenCount = 0
                    bMatch = False
                End If

            ElseIf TemplateTok(nTokenCount).ToLower = "d" Then
                nLength = 0
                If nTokenCount < nMaxToken Then
                    sLengthChar = Mid(TemplateTok(nTokenCount + 1), 1, 1).ToLower
                Else
                    sLengthChar = ""
                End If
                ' Exactly one digit is taken, with no range check, so "0" is accepted, and in "15"
                ' only the "1" is read, unlike the single "m" branch below.
                If CheckDateNum(sFilename, nNextToken, 1, sLengthChar) Then nLength = 1
                If nLength > 0 Then
                    sDayPart = Mid(sFilename, nNextToken, nLength)
                    If nTokenCount = 0 Then sPrePart = Mid(sFilename, 1, nNextToken - 1)
                    nTokenCount = nTokenCount + 1
                    nNextToken = nNextToken + nLength
                    bMatch = True
                ElseIf nTokenCount = 0 Then
                    nNextToken = nNextToken + 1
                Else
                    nTokenCount = 0
                    bMatch = False
                End If

            ElseIf TemplateTok(nTokenCount).ToLower = "mmmm" Then
                ' A return of 0 is a hit, and the cursor moves on by Len(sLongMonthName), so that
                ' field must hold the matched text.
                If FindLongMonthText(Mid(sFilename, nNextToken), TemplateTok(nTokenCount)) = 0 Then
                    If nTokenCount = 0 Then sPrePart = Mid(sFilename, 1, nNextToken - 1)
                    nTokenCount = nTokenCount + 1
                    nNextToken = nNextToken + Len(sLongMonthName)
                    bMatch = True
                ElseIf nTokenCount = 0 Then
                    nNextToken = nNextToken + 1
                Else
                    nTokenCount = 0
                    bMatch = False
                End If


            ElseIf TemplateTok(nTokenCount).ToLower = "mmm" Then
                ' Same as the long form, but the cursor moves on by Len(sShortMonthName).
                If FindShortMonthText(Mid(sFilename, nNextToken), TemplateTok(nTokenCount)) = 0 Then
                    If nTokenCount = 0 Then sPrePart = Mid(sFilename, 1, nNextToken - 1)
                    nTokenCount = nTokenCount + 1
                    nNextToken = nNextToken + Len(sShortMonthName)
                    bMatch = True
                ElseIf nTokenCount = 0 Then
                    nNextToken = nNextToken + 1
                Else
                    nTokenCount = 0
                    bMatch = False
                End If

            ElseIf TemplateTok(nTokenCount).ToLower = "mm" Then
                nLength = 0
                If nTokenCount < nMaxToken Then
                    sLengthChar = Mid(TemplateTok(nTokenCount + 1), 1, 1).ToLower
                Else
                    sLengthChar = ""
                End If
                If CheckDateNum(sFilename, nNextToken, 2, sLengthChar) Then nLength = 2
                If nLength > 0 Then
                    ' Only 01 to 12 passes, so "13" is a miss that either slides the cursor or
                    ' resets to token 0.
                    If CInt(Mid(sFilename, nNextToken, nLength)) >= 1 And Mid(sFilename, nNextToken, nLength) <= 12 Then
                        sMonthPart = Mid(sFilename, nNextToken, nLength)
                        If nTokenCount = 0 Then sPrePart = Mid(sFilename, 1, nNextToken - 1)
                        nTokenCount = nTokenCount + 1
                        nNextToken = nNextToken + nLength
                        bMatch = True
                    ElseIf nTokenCount = 0 Then
                        nNextToken = nNextToken + 1
                    Else
                        nTokenCount = 0
                        bMatch = False
                    End If
                ElseIf nTokenCount = 0 Then
                    nNextToken = nNextToken + 1
                Else
                    nTokenCount = 0
                    bMatch = False
                End If


            ElseIf TemplateTok(nTokenCount).ToLower = "m" Then
                nLength = 0
                If nTokenCount < nMaxToken Then
                    sLengthChar = Mid(TemplateTok(nTokenCount + 1), 1, 1).ToLower
                Else
                    sLengthChar = ""
                End If
                If CheckDateNum(sFilename, nNextToken, 1, sLengthChar) Then nLength = 1
                ' A single "m" takes a second digit when one follows, so a name ending "12" reads
                ' as month 12.
                If nLength = 1 And nNextToken < Len(sFilename) Then
                    If IsNumeric(Mid(sFilename, nNextToken + 1, 1)) Then nLength = 2
                End If
                ' Neither the one-digit nor the two-digit form is range-checked, so "0" or "99" is
                ' stored as the month.
                If nLength > 0 Then
                    sMonthPart = Mid(sFilename, nNextToken, nLength)
                    If nTokenCount = 0 Then sPrePart = Mid(sFilename, 1, nNextToken - 1)
                    nTokenCount = nTokenCount + 1
                    nNextToken = nNextToken + nLength
                    bMatch = True
                ElseIf nTokenCount = 0 Then
                    nNextToken = nNextToken + 1
                Else
                    nTokenCount = 0
                    bMatch = False
                End If

            ElseIf TemplateTok(nTokenCount).ToLower = "yyyy" Then
                nLength = 0
                If nTokenCount < nMaxToken Then
                    sLengthChar = Mid(TemplateTok(nTokenCount + 1), 1, 1).ToLower
                Else
                    sLengthChar = ""
                End If
                If CheckDateNum(sFilename, nNextToken, 4, sLengthChar) Then nLength = 4
                If nLength > 0 Then
                    ' Four digits from 1980 to 2079 inclusive pass, so "1979" is a miss.
                    If CInt(Mid(sFilename, nNextToken, nLength)) >= 1980 And Mid(sFilename, nNextToken, nLength) <= 2079 Then
                        sYearPart = Mid(sFilename, nNextToken, nLength)
                        If nTokenCount = 0 Then sPrePart = Mid(sFilename, 1, nNextToken - 1)
                        nTokenCount = nTokenCount + 1
                        nNextToken = nNextToken + nLength
                        bMatch = True
                    ElseIf nTokenCount = 0 Then
                        nNextToken = nNextToken + 1
                    Else
                        nTokenCount = 0
                        bMatch = False
                    End If
                ElseIf nTokenCount = 0 Then
                    nNextToken = nNextToken + 1
                Else
                    nTokenCount = 0
                    bMatch = False
                End If

            ElseIf TemplateTok(nTokenCount).ToLower = "yy" Then
                nLength = 0
                If nTokenCount < nMaxToken Then
                    sLengthChar = Mid(TemplateTok(nTokenCount + 1), 1, 1).ToLower
                Else
                    sLengthChar = ""
                End If
                If CheckDateNum(sFilename, nNextToken, 2, sLengthChar) Then nLength = 2
                If nLength > 0 Then
                    ' Two digits are stored exactly as read, with no range check and no century
                    ' added.
                    sYearPart = Mid(sFilename, nNextToken, nLength)
                    If nTokenCount = 0 Then sPrePart = Mid(sFilename, 1, nNextToken - 1)
                    nTokenCount = nTokenCount + 1
                    nNextToken = nNextToken + nLength
                    bMatch = True
                ElseIf nTokenCount = 0 Then
                    nNextToken = nNextToken + 1
                Else
                    nTokenCount = 0
                    bMatch = False
                End If

            ElseIf InStr(Mid(sFilename, nNextToken, Len(TemplateTok(nTokenCount))), TemplateTok(nTokenCount), CompareMethod.Text) > 0 Then
                If nTokenCount = 0 Then sPrePart = Mid(sFilename, 1, nNextToken - 1)
                nNextToken = nNextToken + Len(TemplateTok(nTokenCount))
                nTokenCount = nTokenCount + 1
                bMatch = True
            ElseIf nTokenCount = 0 Then
                nNextToken = nNextToken + 1
            Else
                nTokenCount = 0
                bMatch = False

            End If
            ' Reaching the empty slot after the last token ends the scan, and the rest of the
            ' name, such as an extension, becomes sPostPart. The scan also stops once nine tokens
            ' have matched.
            If nTokenCount = 9 Or TemplateTok(nTokenCount) = "" Then
                sPostPart = Mid(sFilename, nNextToken)
                bMoreTokens = False
            End If
        End While
        ' Running out of filename before the last token matched leaves nTokenCount short of
        ' nMaxToken, so the call returns False even though bMatch may still be True from the last
        ' hit. Stopping at nine tokens when the template has more returns False for the same
        ' reason.
        If nTokenCount <> nMaxToken Then
            bMatch = False
        End If
        GetDateParts = bMatch
    End Function
    ''' <summary>
    ''' Returns True only when the nLength characters at nPos lie inside sString and are all
    ''' digits.
    ''' </summary>
    Private Function CheckDateNum(ByVal sString As String, ByVal nPos As Integer, ByVal nLength As Integer, ByVal sTemplate As String) As Boolean
        ' The result starts True and only the bounds test or the digit test below clears it.
        CheckDateNum = True

        ' The last character needed is at nPos + nLength - 1, so for nPos 9 and nLength 2 the name
        ' must be at least 10 characters long.
        If nPos + nLength - 1 <= Len(sString) Then
            ' New String("#"c, nLength) builds a Like pattern such as "##" for a length of 2,
            ' where each # matches exactly one digit.
            If Mid(sString, nPos, nLength) Like New String("#"c, nLength) Then
                If nPos + nLength - 1 < Len(sString) Then
                    If sTemplate <> "d" And sTemplate <> "m" Then
                        If sTemplate = "d" Then
                            If sTemplate <> Mid(sString, nPos + nLength, 1) Then CheckDateNum = False
                        End If
                    End If
                End If
            Else
                CheckDateNum = False
            End If
        Else
            CheckDateNum = False
        End If
    End Function

End Class
