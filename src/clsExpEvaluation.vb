''' <summary>
''' Splits an expression into tokens and checks each one. Spaces, brackets and the operators in
''' OperatorList end a token, and every other character is added to it. A token passes if it is one
''' of the keywords, in any case, or if it converts to a number. Each failing token raises
''' SyntaxErrorReport with its start and length. Unbalanced brackets are reported once at the end,
''' and the caller gets the total error count.
''' </summary>
Public Class clsExpEvaluation
    Public Enum ERROR_TYPE
        KeyWord = 0
        bracketLeft
        bracketRight
        bracketEmpty
    End Enum
#Region "Private Field"
    Private KeyWordList() As String = {"AD0", "AD1", "AD2", "AD3", "AD4", "AD5", "AD6", "AD7", "VREF"}
    Private OperatorList() As String = {"+", "-", "×", "÷", "(", ")"}
#End Region
#Region "Interface of Error Report"
    Public Event SyntaxErrorReport(ByVal errorType As ERROR_TYPE, ByVal startPos As Integer, ByVal length As Integer)

#End Region

#Region "check syntax"
    ''' <summary>
    ''' Returns the matching operator, or Nothing (ChrW(0)) when ch is not in OperatorList;
    ''' SyntaxCheck tests for ChrW(0).
    ''' </summary>
    Private Function isOperator(ByVal ch As Char) As Char
        Dim result As Char = Nothing
        For Each x As String In OperatorList
            If x = ch Then
                result = x
                Exit For
            End If
        Next
        Return result
    End Function

    ''' <summary>
    ''' Upper-cases the input first, so "vref" matches "VREF"; returns the list index, or -1 when
    ''' there is no match.
    ''' </summary>
    Private Function isKeyword(ByVal input As String) As Integer
        Dim result As Integer = -1
        input = input.ToUpper

        For x As Integer = 0 To KeyWordList.Length - 1
            If KeyWordList(x) = input Then
                result = x
                Exit For
            End If
        Next

        Return result
    End Function

    ''' <summary>
    ''' A token counts as a number when CDbl converts it without throwing.
    ''' </summary>
    Private Function isValue(ByVal input As String) As Boolean
        Try
            Dim value As Double = CDbl(input)
            Return True
        Catch ex As Exception

        End Try
        Return False
    End Function
    ''' <summary>
    ''' Example "AD1+x2": "AD1" ends at the "+" (index 3) and is a keyword, so stStartPos becomes 4.
    ''' "x2" ends at the last index, fails both tests, and is reported at start 4 with length
    ''' 5-4+1=2.
    ''' </summary>
    Friend Function SyntaxCheck(ByVal inputText As String) As Integer
        Dim errorCount As Integer = 0
        Dim bracketCount = 0
        Dim text As String = ""
        Dim isOperatorFlag As Boolean = False
        Dim textLen As Integer = inputText.Length
        Dim startPosition As Integer = 0

        Dim stStartPos As Integer = 0
        Dim stLength As Integer = 0

        For idx As Integer = 0 To textLen - 1
            Dim ch = inputText.Chars(idx)
            Select Case ch
                Case " "
                    isOperatorFlag = True
                Case "("
                    bracketCount += 1
                    isOperatorFlag = True
                Case ")"
                    bracketCount -= 1
                    isOperatorFlag = True
                Case Else
                    Dim op = isOperator(ch)
                    If op <> ChrW(0) Then
                        isOperatorFlag = True
                    Else
                        text &= ch
                    End If
            End Select
            ' The check at the last index lets a final token count even when no separator follows
            ' it; the token's length then takes in that last character.
            If isOperatorFlag OrElse idx = textLen - 1 Then
                If text.Length > 0 Then
                    If isKeyword(text) = -1 Then
                        If Not (isValue(text)) Then
                            errorCount += 1
                            RaiseEvent SyntaxErrorReport(ERROR_TYPE.KeyWord, stStartPos, idx - stStartPos + If(isOperatorFlag, 0, 1))
                        End If
                    End If
                End If
                isOperatorFlag = False
                text = ""
                stStartPos = idx + 1
            End If
        Next
        ' Only the net bracket count is tested here, and it is reported with start and length 0.
        If bracketCount > 0 Then
            errorCount += 1
            RaiseEvent SyntaxErrorReport(ERROR_TYPE.bracketLeft, 0, 0)
        ElseIf bracketCount < 0 Then
            errorCount += 1
            RaiseEvent SyntaxErrorReport(ERROR_TYPE.bracketRight, 0, 0)
        End If

        Return errorCount
    End Function

#End Region

End Class
