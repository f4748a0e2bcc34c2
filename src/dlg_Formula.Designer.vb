<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_Formula
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.rtb_Formula = New System.Windows.Forms.RichTextBox()
        Me.bt_Add = New System.Windows.Forms.Button()
        Me.bt_Sub = New System.Windows.Forms.Button()
        Me.bt_Mul = New System.Windows.Forms.Button()
        Me.bt_Div = New System.Windows.Forms.Button()
        Me.bt_Bracket = New System.Windows.Forms.Button()
        Me.bt_AD0 = New System.Windows.Forms.Button()
        Me.bt_AD1 = New System.Windows.Forms.Button()
        Me.bt_AD2 = New System.Windows.Forms.Button()
        Me.bt_AD3 = New System.Windows.Forms.Button()
        Me.bt_AD4 = New System.Windows.Forms.Button()
        Me.bt_AD5 = New System.Windows.Forms.Button()
        Me.bt_AD6 = New System.Windows.Forms.Button()
        Me.bt_AD7 = New System.Windows.Forms.Button()
        Me.bt_Vref = New System.Windows.Forms.Button()
        Me.bt_ErrorCheck = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(218, 268)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "确定"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "取消"
        '
        'rtb_Formula
        '
        Me.rtb_Formula.Location = New System.Drawing.Point(12, 12)
        Me.rtb_Formula.Name = "rtb_Formula"
        Me.rtb_Formula.Size = New System.Drawing.Size(350, 119)
        Me.rtb_Formula.TabIndex = 1
        Me.rtb_Formula.Text = ""
        '
        'bt_Add
        '
        Me.bt_Add.Location = New System.Drawing.Point(13, 138)
        Me.bt_Add.Name = "bt_Add"
        Me.bt_Add.Size = New System.Drawing.Size(65, 32)
        Me.bt_Add.TabIndex = 2
        Me.bt_Add.Tag = "+"
        Me.bt_Add.Text = "+"
        Me.bt_Add.UseVisualStyleBackColor = True
        '
        'bt_Sub
        '
        Me.bt_Sub.Location = New System.Drawing.Point(84, 138)
        Me.bt_Sub.Name = "bt_Sub"
        Me.bt_Sub.Size = New System.Drawing.Size(65, 32)
        Me.bt_Sub.TabIndex = 2
        Me.bt_Sub.Tag = "-"
        Me.bt_Sub.Text = "-"
        Me.bt_Sub.UseVisualStyleBackColor = True
        '
        'bt_Mul
        '
        Me.bt_Mul.Location = New System.Drawing.Point(155, 138)
        Me.bt_Mul.Name = "bt_Mul"
        Me.bt_Mul.Size = New System.Drawing.Size(65, 32)
        Me.bt_Mul.TabIndex = 2
        Me.bt_Mul.Tag = "×"
        Me.bt_Mul.Text = "×"
        Me.bt_Mul.UseVisualStyleBackColor = True
        '
        'bt_Div
        '
        Me.bt_Div.Location = New System.Drawing.Point(226, 138)
        Me.bt_Div.Name = "bt_Div"
        Me.bt_Div.Size = New System.Drawing.Size(65, 32)
        Me.bt_Div.TabIndex = 2
        Me.bt_Div.Tag = "÷"
        Me.bt_Div.Text = "÷"
        Me.bt_Div.UseVisualStyleBackColor = True
        '
        'bt_Bracket
        '
        Me.bt_Bracket.Location = New System.Drawing.Point(297, 138)
        Me.bt_Bracket.Name = "bt_Bracket"
        Me.bt_Bracket.Size = New System.Drawing.Size(65, 32)
        Me.bt_Bracket.TabIndex = 2
        Me.bt_Bracket.Text = "()"
        Me.bt_Bracket.UseVisualStyleBackColor = True
        '
        'bt_AD0
        '
        Me.bt_AD0.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.bt_AD0.Location = New System.Drawing.Point(13, 176)
        Me.bt_AD0.Name = "bt_AD0"
        Me.bt_AD0.Size = New System.Drawing.Size(65, 34)
        Me.bt_AD0.TabIndex = 3
        Me.bt_AD0.Text = "AD0"
        Me.bt_AD0.UseVisualStyleBackColor = True
        '
        'bt_AD1
        '
        Me.bt_AD1.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.bt_AD1.Location = New System.Drawing.Point(84, 176)
        Me.bt_AD1.Name = "bt_AD1"
        Me.bt_AD1.Size = New System.Drawing.Size(65, 34)
        Me.bt_AD1.TabIndex = 3
        Me.bt_AD1.Text = "AD1"
        Me.bt_AD1.UseVisualStyleBackColor = True
        '
        'bt_AD2
        '
        Me.bt_AD2.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.bt_AD2.Location = New System.Drawing.Point(155, 176)
        Me.bt_AD2.Name = "bt_AD2"
        Me.bt_AD2.Size = New System.Drawing.Size(65, 34)
        Me.bt_AD2.TabIndex = 3
        Me.bt_AD2.Text = "AD2"
        Me.bt_AD2.UseVisualStyleBackColor = True
        '
        'bt_AD3
        '
        Me.bt_AD3.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.bt_AD3.Location = New System.Drawing.Point(226, 176)
        Me.bt_AD3.Name = "bt_AD3"
        Me.bt_AD3.Size = New System.Drawing.Size(65, 34)
        Me.bt_AD3.TabIndex = 3
        Me.bt_AD3.Text = "AD3"
        Me.bt_AD3.UseVisualStyleBackColor = True
        '
        'bt_AD4
        '
        Me.bt_AD4.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.bt_AD4.Location = New System.Drawing.Point(12, 216)
        Me.bt_AD4.Name = "bt_AD4"
        Me.bt_AD4.Size = New System.Drawing.Size(65, 34)
        Me.bt_AD4.TabIndex = 3
        Me.bt_AD4.Text = "AD4"
        Me.bt_AD4.UseVisualStyleBackColor = True
        '
        'bt_AD5
        '
        Me.bt_AD5.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.bt_AD5.Location = New System.Drawing.Point(84, 216)
        Me.bt_AD5.Name = "bt_AD5"
        Me.bt_AD5.Size = New System.Drawing.Size(65, 34)
        Me.bt_AD5.TabIndex = 3
        Me.bt_AD5.Text = "AD5"
        Me.bt_AD5.UseVisualStyleBackColor = True
        '
        'bt_AD6
        '
        Me.bt_AD6.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.bt_AD6.Location = New System.Drawing.Point(155, 216)
        Me.bt_AD6.Name = "bt_AD6"
        Me.bt_AD6.Size = New System.Drawing.Size(65, 34)
        Me.bt_AD6.TabIndex = 3
        Me.bt_AD6.Text = "AD6"
        Me.bt_AD6.UseVisualStyleBackColor = True
        '
        'bt_AD7
        '
        Me.bt_AD7.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.bt_AD7.Location = New System.Drawing.Point(226, 216)
        Me.bt_AD7.Name = "bt_AD7"
        Me.bt_AD7.Size = New System.Drawing.Size(65, 34)
        Me.bt_AD7.TabIndex = 3
        Me.bt_AD7.Text = "AD7"
        Me.bt_AD7.UseVisualStyleBackColor = True
        '
        'bt_Vref
        '
        Me.bt_Vref.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.bt_Vref.Location = New System.Drawing.Point(297, 176)
        Me.bt_Vref.Name = "bt_Vref"
        Me.bt_Vref.Size = New System.Drawing.Size(65, 34)
        Me.bt_Vref.TabIndex = 3
        Me.bt_Vref.Text = "VREF"
        Me.bt_Vref.UseVisualStyleBackColor = True
        '
        'bt_ErrorCheck
        '
        Me.bt_ErrorCheck.BackColor = System.Drawing.Color.MintCream
        Me.bt_ErrorCheck.Location = New System.Drawing.Point(12, 268)
        Me.bt_ErrorCheck.Name = "bt_ErrorCheck"
        Me.bt_ErrorCheck.Size = New System.Drawing.Size(137, 27)
        Me.bt_ErrorCheck.TabIndex = 4
        Me.bt_ErrorCheck.Text = "Error Check"
        Me.bt_ErrorCheck.UseVisualStyleBackColor = False
        '
        'dlg_Formula
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(376, 306)
        Me.Controls.Add(Me.bt_ErrorCheck)
        Me.Controls.Add(Me.bt_Vref)
        Me.Controls.Add(Me.bt_AD7)
        Me.Controls.Add(Me.bt_AD6)
        Me.Controls.Add(Me.bt_AD5)
        Me.Controls.Add(Me.bt_AD4)
        Me.Controls.Add(Me.bt_AD3)
        Me.Controls.Add(Me.bt_AD2)
        Me.Controls.Add(Me.bt_AD1)
        Me.Controls.Add(Me.bt_AD0)
        Me.Controls.Add(Me.bt_Bracket)
        Me.Controls.Add(Me.bt_Div)
        Me.Controls.Add(Me.bt_Mul)
        Me.Controls.Add(Me.bt_Sub)
        Me.Controls.Add(Me.bt_Add)
        Me.Controls.Add(Me.rtb_Formula)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg_Formula"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dlg_Formula"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents rtb_Formula As System.Windows.Forms.RichTextBox
    Friend WithEvents bt_Add As System.Windows.Forms.Button
    Friend WithEvents bt_Sub As System.Windows.Forms.Button
    Friend WithEvents bt_Mul As System.Windows.Forms.Button
    Friend WithEvents bt_Div As System.Windows.Forms.Button
    Friend WithEvents bt_Bracket As System.Windows.Forms.Button
    Friend WithEvents bt_AD0 As System.Windows.Forms.Button
    Friend WithEvents bt_AD1 As System.Windows.Forms.Button
    Friend WithEvents bt_AD2 As System.Windows.Forms.Button
    Friend WithEvents bt_AD3 As System.Windows.Forms.Button
    Friend WithEvents bt_AD4 As System.Windows.Forms.Button
    Friend WithEvents bt_AD5 As System.Windows.Forms.Button
    Friend WithEvents bt_AD6 As System.Windows.Forms.Button
    Friend WithEvents bt_AD7 As System.Windows.Forms.Button
    Friend WithEvents bt_Vref As System.Windows.Forms.Button
    Friend WithEvents bt_ErrorCheck As System.Windows.Forms.Button
End Class
