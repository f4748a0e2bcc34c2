''' <summary>The formula editor and its syntax check, as the program opens and joins them.</summary>
Public Class FormulaTests

    <Fact>
    Public Sub Opener_EnablesOnlyTheCheckedChannels()
        Using panel As New Form1()
            panel.Show()
            ' Only AD0 and AD2 are checked. The formula dialog must enable just those two channel
            ' buttons.
            Choose(panel, 0, 2)
            ' The button opens the dialog modally. OnDialog runs its check from a timer while the
            ' dialog is up, and then closes it.
            OnDialog(Sub() panel.FormulaToolStripButton.PerformClick(),
                     Sub(dialog)
                         Dim formula As dlg_Formula = Assert.IsType(Of dlg_Formula)(dialog)
                         Dim buttons() As Button = {formula.bt_AD0, formula.bt_AD1, formula.bt_AD2, formula.bt_AD3, formula.bt_AD4, formula.bt_AD5, formula.bt_AD6, formula.bt_AD7}
                         Assert.Equal({True, False, True, False, False, False, False, False}, buttons.Select(Function(b) b.Enabled).ToArray())
                     End Sub)
            panel.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Keypad_InsertsItsCaptionsAtTheCaret()
        Using formula As New dlg_Formula()
            formula.Show()
            formula.bt_AD3.PerformClick()
            formula.bt_Mul.PerformClick()
            formula.bt_Bracket.PerformClick()
            Assert.Equal("AD3×()", formula.rtb_Formula.Text)
            ' In "AD3×()" position 5 lies between the brackets, so VREF goes inside them.
            formula.rtb_Formula.Select(5, 0)
            formula.bt_Vref.PerformClick()
            Assert.Equal("AD3×(VREF)", formula.rtb_Formula.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ErrorCheck_MarksEachUnknownWordInRed()
        Using formula As New dlg_Formula()
            formula.Show()
            ' The unknown words are "XX" at 4 (length 2) and "AD9" at 8 (length 3). The "(" at 7
            ' is never closed.
            formula.rtb_Formula.Text = "AD0+XX×(AD9"
            ' The check shows a message, which is closed without being examined.
            OnDialog(Sub() formula.bt_ErrorCheck.PerformClick(), Sub(message) Return)
            Dim red = Function(start As Integer, length As Integer)
                          formula.rtb_Formula.Select(start, length)
                          Return formula.rtb_Formula.SelectionColor = Color.Red
                      End Function
            Assert.True(red(4, 2))
            Assert.True(red(8, 3))
            ' "AD0+" and "×(" are known text and must keep their colour.
            Assert.False(red(0, 4))
            Assert.False(red(6, 2))
        End Using
    End Sub

    <Fact>
    Public Sub SyntaxCheck_ReportsEachWrongWordWithItsPlace_AndAnOpenBracket()
        Dim check As New clsExpEvaluation()
        Dim reports As New List(Of String)
        AddHandler check.SyntaxErrorReport, Sub(errorType, startPos, length) reports.Add(errorType.ToString() & " " & startPos & " " & length)
        ' The count is one per report: two unknown words, then the unclosed bracket. The bracket
        ' report carries no place, so it is given as 0 0.
        Assert.Equal(3, check.SyntaxCheck("AD0+XX×(AD9"))
        Assert.Equal({"KeyWord 4 2", "KeyWord 8 3", "bracketLeft 0 0"}, reports)

        reports.Clear()
        Assert.Equal(1, check.SyntaxCheck("AD1)"))
        Assert.Equal({"bracketRight 0 0"}, reports)

        reports.Clear()
        ' Lower-case channel names, decimals, ÷ and VREF are all accepted, so nothing is reported.
        Assert.Equal(0, check.SyntaxCheck("(ad0+1.5)÷VREF"))
        Assert.Empty(reports)
    End Sub
End Class
