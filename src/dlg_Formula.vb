Public Class dlg_Formula

    ' This code is used to close the current dialog
    ' and indicate to the calling form that OK status has been chosen

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ' This code is used to close the current dialog
    ' and indicate to the calling form that Cancel status has been chosen
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Bit n of mADxChecks enables button ADn, and bits above 7 are ignored. For example, 5 (binary
    ''' 101) enables only AD0 and AD2, and 0 disables every channel button.
    ''' </summary>
    Public Sub SetADxEnables(ByVal mADxChecks As Integer)
        bt_AD0.Enabled = (mADxChecks And 1) <> 0
        bt_AD1.Enabled = (mADxChecks And 2) <> 0
        bt_AD2.Enabled = (mADxChecks And 4) <> 0
        bt_AD3.Enabled = (mADxChecks And 8) <> 0
        bt_AD4.Enabled = (mADxChecks And 16) <> 0
        bt_AD5.Enabled = (mADxChecks And 32) <> 0
        bt_AD6.Enabled = (mADxChecks And 64) <> 0
        bt_AD7.Enabled = (mADxChecks And 128) <> 0
    End Sub

    Private Sub KeypadButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_Add.Click, bt_Sub.Click, bt_Mul.Click, bt_Div.Click, bt_Bracket.Click, _
                                                                                                                                                        bt_AD0.Click, bt_AD1.Click, bt_AD2.Click, bt_AD3.Click, bt_AD4.Click, bt_AD5.Click, bt_AD6.Click, bt_AD7.Click, bt_Vref.Click
        Dim btn As Button
        btn = CType(sender, Button)
        ' Setting SelectedText replaces any highlighted text or inserts at the caret. The caption,
        ' not the Tag, is inserted, so the bracket button adds "()" as one pair.
        rtb_Formula.SelectedText = btn.Text
    End Sub

    Private WithEvents mExpEvaluation As New clsExpEvaluation
    Private mBracketErrors As String = ""

    ''' <summary>
    ''' Marks each unknown word of the formula in red and tells the number of errors, naming a
    ''' bracket that is left open or closed without an opening one.
    ''' </summary>
    Private Sub bt_ErrorCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ErrorCheck.Click
        rtb_Formula.SelectAll()
        rtb_Formula.SelectionColor = rtb_Formula.ForeColor
        mBracketErrors = ""

        Dim errorCount As Integer = mExpEvaluation.SyntaxCheck(rtb_Formula.Text)
        rtb_Formula.Select(rtb_Formula.TextLength, 0)
        If errorCount = 0 Then
            MsgBox("No error.")
        Else
            MsgBox(errorCount & " error(s)." & mBracketErrors)
        End If
    End Sub

    Private Sub mExpEvaluation_SyntaxErrorReport(ByVal errorType As clsExpEvaluation.ERROR_TYPE, ByVal startPos As Integer, ByVal length As Integer) Handles mExpEvaluation.SyntaxErrorReport
        Select Case errorType
            Case clsExpEvaluation.ERROR_TYPE.KeyWord
                rtb_Formula.Select(startPos, length)
                rtb_Formula.SelectionColor = Color.Red
            Case clsExpEvaluation.ERROR_TYPE.bracketLeft
                mBracketErrors &= vbCrLf & "A ""("" is not closed."
            Case clsExpEvaluation.ERROR_TYPE.bracketRight
                mBracketErrors &= vbCrLf & "A "")"" has no ""("" before it."
        End Select
    End Sub
End Class
