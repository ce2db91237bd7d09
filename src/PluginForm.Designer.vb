<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PluginForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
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
        Me.tbStatus = New System.Windows.Forms.TextBox()
        Me.tbInput = New System.Windows.Forms.TextBox()
        Me.btnNPt = New System.Windows.Forms.Button()
        Me.btnN0 = New System.Windows.Forms.Button()
        Me.btnN1 = New System.Windows.Forms.Button()
        Me.btnN2 = New System.Windows.Forms.Button()
        Me.btnN3 = New System.Windows.Forms.Button()
        Me.btnN4 = New System.Windows.Forms.Button()
        Me.btnN5 = New System.Windows.Forms.Button()
        Me.btnN6 = New System.Windows.Forms.Button()
        Me.btnN7 = New System.Windows.Forms.Button()
        Me.btnN8 = New System.Windows.Forms.Button()
        Me.btnN9 = New System.Windows.Forms.Button()
        Me.btnESC = New System.Windows.Forms.Button()
        Me.btnDiv = New System.Windows.Forms.Button()
        Me.btnMul = New System.Windows.Forms.Button()
        Me.btnMin = New System.Windows.Forms.Button()
        Me.btnPlus = New System.Windows.Forms.Button()
        Me.btnNEnt = New System.Windows.Forms.Button()
        Me.btnFn = New System.Windows.Forms.Button()
        Me.btnErs = New System.Windows.Forms.Button()
        Me.btnPrntEnd = New System.Windows.Forms.Button()
        Me.btnPrntBgn = New System.Windows.Forms.Button()
        Me.btnMC = New System.Windows.Forms.Button()
        Me.btnMR = New System.Windows.Forms.Button()
        Me.btnMS = New System.Windows.Forms.Button()
        Me.btnCLRRST = New System.Windows.Forms.Button()
        Me.btnEqu = New System.Windows.Forms.Button()
        Me.btnFscln = New System.Windows.Forms.Button()
        Me.btnFhash = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'tbStatus
        '
        Me.tbStatus.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tbStatus.Location = New System.Drawing.Point(12, 47)
        Me.tbStatus.Multiline = True
        Me.tbStatus.Name = "tbStatus"
        Me.tbStatus.ReadOnly = True
        Me.tbStatus.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tbStatus.Size = New System.Drawing.Size(300, 56)
        Me.tbStatus.TabIndex = 1
        '
        'tbInput
        '
        Me.tbInput.BackColor = System.Drawing.SystemColors.Control
        Me.tbInput.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tbInput.Location = New System.Drawing.Point(12, 12)
        Me.tbInput.Name = "tbInput"
        Me.tbInput.Size = New System.Drawing.Size(300, 29)
        Me.tbInput.TabIndex = 0
        Me.tbInput.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnNPt
        '
        Me.btnNPt.Font = New System.Drawing.Font("Lucida Console", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnNPt.Location = New System.Drawing.Point(134, 419)
        Me.btnNPt.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnNPt.Name = "btnNPt"
        Me.btnNPt.Size = New System.Drawing.Size(56, 56)
        Me.btnNPt.TabIndex = 28
        Me.btnNPt.Text = "."
        Me.btnNPt.UseVisualStyleBackColor = True
        '
        'btnN0
        '
        Me.btnN0.Font = New System.Drawing.Font("Lucida Console", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnN0.Location = New System.Drawing.Point(14, 419)
        Me.btnN0.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnN0.Name = "btnN0"
        Me.btnN0.Size = New System.Drawing.Size(116, 56)
        Me.btnN0.TabIndex = 27
        Me.btnN0.Text = "0"
        Me.btnN0.UseVisualStyleBackColor = True
        '
        'btnN1
        '
        Me.btnN1.Font = New System.Drawing.Font("Lucida Console", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnN1.Location = New System.Drawing.Point(14, 357)
        Me.btnN1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnN1.Name = "btnN1"
        Me.btnN1.Size = New System.Drawing.Size(56, 56)
        Me.btnN1.TabIndex = 22
        Me.btnN1.Text = "1"
        Me.btnN1.UseVisualStyleBackColor = True
        '
        'btnN2
        '
        Me.btnN2.Font = New System.Drawing.Font("Lucida Console", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnN2.Location = New System.Drawing.Point(74, 357)
        Me.btnN2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnN2.Name = "btnN2"
        Me.btnN2.Size = New System.Drawing.Size(56, 56)
        Me.btnN2.TabIndex = 23
        Me.btnN2.Text = "2"
        Me.btnN2.UseVisualStyleBackColor = True
        '
        'btnN3
        '
        Me.btnN3.Font = New System.Drawing.Font("Lucida Console", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnN3.Location = New System.Drawing.Point(134, 357)
        Me.btnN3.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnN3.Name = "btnN3"
        Me.btnN3.Size = New System.Drawing.Size(56, 56)
        Me.btnN3.TabIndex = 24
        Me.btnN3.Text = "3"
        Me.btnN3.UseVisualStyleBackColor = True
        '
        'btnN4
        '
        Me.btnN4.Font = New System.Drawing.Font("Lucida Console", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnN4.Location = New System.Drawing.Point(14, 295)
        Me.btnN4.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnN4.Name = "btnN4"
        Me.btnN4.Size = New System.Drawing.Size(56, 56)
        Me.btnN4.TabIndex = 17
        Me.btnN4.Text = "4"
        Me.btnN4.UseVisualStyleBackColor = True
        '
        'btnN5
        '
        Me.btnN5.Font = New System.Drawing.Font("Lucida Console", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnN5.Location = New System.Drawing.Point(74, 295)
        Me.btnN5.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnN5.Name = "btnN5"
        Me.btnN5.Size = New System.Drawing.Size(56, 56)
        Me.btnN5.TabIndex = 18
        Me.btnN5.Text = "5"
        Me.btnN5.UseVisualStyleBackColor = True
        '
        'btnN6
        '
        Me.btnN6.Font = New System.Drawing.Font("Lucida Console", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnN6.Location = New System.Drawing.Point(134, 295)
        Me.btnN6.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnN6.Name = "btnN6"
        Me.btnN6.Size = New System.Drawing.Size(56, 56)
        Me.btnN6.TabIndex = 19
        Me.btnN6.Text = "6"
        Me.btnN6.UseVisualStyleBackColor = True
        '
        'btnN7
        '
        Me.btnN7.Font = New System.Drawing.Font("Lucida Console", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnN7.Location = New System.Drawing.Point(14, 233)
        Me.btnN7.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnN7.Name = "btnN7"
        Me.btnN7.Size = New System.Drawing.Size(56, 56)
        Me.btnN7.TabIndex = 12
        Me.btnN7.Text = "7"
        Me.btnN7.UseVisualStyleBackColor = True
        '
        'btnN8
        '
        Me.btnN8.Font = New System.Drawing.Font("Lucida Console", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnN8.Location = New System.Drawing.Point(74, 233)
        Me.btnN8.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnN8.Name = "btnN8"
        Me.btnN8.Size = New System.Drawing.Size(56, 56)
        Me.btnN8.TabIndex = 13
        Me.btnN8.Text = "8"
        Me.btnN8.UseVisualStyleBackColor = True
        '
        'btnN9
        '
        Me.btnN9.Font = New System.Drawing.Font("Lucida Console", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnN9.Location = New System.Drawing.Point(134, 233)
        Me.btnN9.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnN9.Name = "btnN9"
        Me.btnN9.Size = New System.Drawing.Size(56, 56)
        Me.btnN9.TabIndex = 14
        Me.btnN9.Text = "9"
        Me.btnN9.UseVisualStyleBackColor = True
        '
        'btnESC
        '
        Me.btnESC.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnESC.Font = New System.Drawing.Font("Lucida Console", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnESC.Location = New System.Drawing.Point(14, 171)
        Me.btnESC.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnESC.Name = "btnESC"
        Me.btnESC.Size = New System.Drawing.Size(56, 56)
        Me.btnESC.TabIndex = 7
        Me.btnESC.Text = "ESC"
        Me.btnESC.UseVisualStyleBackColor = True
        '
        'btnDiv
        '
        Me.btnDiv.Font = New System.Drawing.Font("Lucida Console", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnDiv.Location = New System.Drawing.Point(74, 171)
        Me.btnDiv.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnDiv.Name = "btnDiv"
        Me.btnDiv.Size = New System.Drawing.Size(56, 56)
        Me.btnDiv.TabIndex = 8
        Me.btnDiv.Text = "/"
        Me.btnDiv.UseVisualStyleBackColor = True
        '
        'btnMul
        '
        Me.btnMul.Font = New System.Drawing.Font("Lucida Console", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnMul.Location = New System.Drawing.Point(134, 171)
        Me.btnMul.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnMul.Name = "btnMul"
        Me.btnMul.Size = New System.Drawing.Size(56, 56)
        Me.btnMul.TabIndex = 9
        Me.btnMul.Text = "*"
        Me.btnMul.UseVisualStyleBackColor = True
        '
        'btnMin
        '
        Me.btnMin.Font = New System.Drawing.Font("Lucida Console", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnMin.Location = New System.Drawing.Point(194, 171)
        Me.btnMin.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnMin.Name = "btnMin"
        Me.btnMin.Size = New System.Drawing.Size(56, 56)
        Me.btnMin.TabIndex = 10
        Me.btnMin.Text = "-"
        Me.btnMin.UseVisualStyleBackColor = True
        '
        'btnPlus
        '
        Me.btnPlus.Font = New System.Drawing.Font("Lucida Console", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnPlus.Location = New System.Drawing.Point(194, 233)
        Me.btnPlus.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnPlus.Name = "btnPlus"
        Me.btnPlus.Size = New System.Drawing.Size(56, 56)
        Me.btnPlus.TabIndex = 15
        Me.btnPlus.Text = "+"
        Me.btnPlus.UseVisualStyleBackColor = True
        '
        'btnNEnt
        '
        Me.btnNEnt.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnNEnt.Font = New System.Drawing.Font("Lucida Console", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnNEnt.Location = New System.Drawing.Point(194, 419)
        Me.btnNEnt.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnNEnt.Name = "btnNEnt"
        Me.btnNEnt.Size = New System.Drawing.Size(116, 56)
        Me.btnNEnt.TabIndex = 29
        Me.btnNEnt.Text = "Enter"
        Me.btnNEnt.UseVisualStyleBackColor = True
        '
        'btnFn
        '
        Me.btnFn.Font = New System.Drawing.Font("Lucida Console", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnFn.Location = New System.Drawing.Point(254, 171)
        Me.btnFn.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnFn.Name = "btnFn"
        Me.btnFn.Size = New System.Drawing.Size(56, 56)
        Me.btnFn.TabIndex = 11
        Me.btnFn.Text = "Fn"
        Me.btnFn.UseVisualStyleBackColor = True
        '
        'btnErs
        '
        Me.btnErs.Font = New System.Drawing.Font("Lucida Console", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnErs.Location = New System.Drawing.Point(254, 109)
        Me.btnErs.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnErs.Name = "btnErs"
        Me.btnErs.Size = New System.Drawing.Size(56, 56)
        Me.btnErs.TabIndex = 6
        Me.btnErs.Text = "◄"
        Me.btnErs.UseVisualStyleBackColor = True
        '
        'btnPrntEnd
        '
        Me.btnPrntEnd.Font = New System.Drawing.Font("Lucida Console", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnPrntEnd.Location = New System.Drawing.Point(254, 295)
        Me.btnPrntEnd.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnPrntEnd.Name = "btnPrntEnd"
        Me.btnPrntEnd.Size = New System.Drawing.Size(56, 56)
        Me.btnPrntEnd.TabIndex = 21
        Me.btnPrntEnd.Text = "]"
        Me.btnPrntEnd.UseVisualStyleBackColor = True
        '
        'btnPrntBgn
        '
        Me.btnPrntBgn.Font = New System.Drawing.Font("Lucida Console", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnPrntBgn.Location = New System.Drawing.Point(194, 295)
        Me.btnPrntBgn.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnPrntBgn.Name = "btnPrntBgn"
        Me.btnPrntBgn.Size = New System.Drawing.Size(56, 56)
        Me.btnPrntBgn.TabIndex = 20
        Me.btnPrntBgn.Text = "["
        Me.btnPrntBgn.UseVisualStyleBackColor = True
        '
        'btnMC
        '
        Me.btnMC.Font = New System.Drawing.Font("Lucida Console", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnMC.Location = New System.Drawing.Point(14, 109)
        Me.btnMC.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnMC.Name = "btnMC"
        Me.btnMC.Size = New System.Drawing.Size(56, 56)
        Me.btnMC.TabIndex = 2
        Me.btnMC.Text = "MC"
        Me.btnMC.UseVisualStyleBackColor = True
        '
        'btnMR
        '
        Me.btnMR.Font = New System.Drawing.Font("Lucida Console", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnMR.Location = New System.Drawing.Point(74, 109)
        Me.btnMR.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnMR.Name = "btnMR"
        Me.btnMR.Size = New System.Drawing.Size(56, 56)
        Me.btnMR.TabIndex = 3
        Me.btnMR.Text = "MR"
        Me.btnMR.UseVisualStyleBackColor = True
        '
        'btnMS
        '
        Me.btnMS.Font = New System.Drawing.Font("Lucida Console", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnMS.Location = New System.Drawing.Point(134, 109)
        Me.btnMS.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnMS.Name = "btnMS"
        Me.btnMS.Size = New System.Drawing.Size(56, 56)
        Me.btnMS.TabIndex = 4
        Me.btnMS.Text = "MS"
        Me.btnMS.UseVisualStyleBackColor = True
        '
        'btnCLRRST
        '
        Me.btnCLRRST.Font = New System.Drawing.Font("Lucida Console", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnCLRRST.Location = New System.Drawing.Point(194, 109)
        Me.btnCLRRST.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnCLRRST.Name = "btnCLRRST"
        Me.btnCLRRST.Size = New System.Drawing.Size(56, 56)
        Me.btnCLRRST.TabIndex = 5
        Me.btnCLRRST.Text = "CLR RST"
        Me.btnCLRRST.UseVisualStyleBackColor = True
        '
        'btnEqu
        '
        Me.btnEqu.Font = New System.Drawing.Font("Lucida Console", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnEqu.Location = New System.Drawing.Point(254, 233)
        Me.btnEqu.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnEqu.Name = "btnEqu"
        Me.btnEqu.Size = New System.Drawing.Size(56, 56)
        Me.btnEqu.TabIndex = 16
        Me.btnEqu.Text = "="
        Me.btnEqu.UseVisualStyleBackColor = True
        '
        'btnFscln
        '
        Me.btnFscln.Font = New System.Drawing.Font("Lucida Console", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnFscln.Location = New System.Drawing.Point(194, 357)
        Me.btnFscln.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnFscln.Name = "btnFscln"
        Me.btnFscln.Size = New System.Drawing.Size(56, 56)
        Me.btnFscln.TabIndex = 25
        Me.btnFscln.Text = ";"
        Me.btnFscln.UseVisualStyleBackColor = True
        '
        'btnFhash
        '
        Me.btnFhash.Font = New System.Drawing.Font("Lucida Console", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnFhash.Location = New System.Drawing.Point(254, 357)
        Me.btnFhash.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnFhash.Name = "btnFhash"
        Me.btnFhash.Size = New System.Drawing.Size(56, 56)
        Me.btnFhash.TabIndex = 26
        Me.btnFhash.Text = "#"
        Me.btnFhash.UseVisualStyleBackColor = True
        '
        'PluginForm
        '
        Me.AcceptButton = Me.btnNEnt
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnESC
        Me.ClientSize = New System.Drawing.Size(324, 487)
        Me.Controls.Add(Me.btnFhash)
        Me.Controls.Add(Me.btnFscln)
        Me.Controls.Add(Me.btnEqu)
        Me.Controls.Add(Me.btnCLRRST)
        Me.Controls.Add(Me.btnMS)
        Me.Controls.Add(Me.btnMR)
        Me.Controls.Add(Me.btnMC)
        Me.Controls.Add(Me.btnPrntBgn)
        Me.Controls.Add(Me.btnPrntEnd)
        Me.Controls.Add(Me.btnErs)
        Me.Controls.Add(Me.btnFn)
        Me.Controls.Add(Me.btnNEnt)
        Me.Controls.Add(Me.btnPlus)
        Me.Controls.Add(Me.btnMin)
        Me.Controls.Add(Me.btnMul)
        Me.Controls.Add(Me.btnDiv)
        Me.Controls.Add(Me.btnESC)
        Me.Controls.Add(Me.btnN9)
        Me.Controls.Add(Me.btnN8)
        Me.Controls.Add(Me.btnN7)
        Me.Controls.Add(Me.btnN6)
        Me.Controls.Add(Me.btnN5)
        Me.Controls.Add(Me.btnN4)
        Me.Controls.Add(Me.btnN3)
        Me.Controls.Add(Me.btnN2)
        Me.Controls.Add(Me.btnN1)
        Me.Controls.Add(Me.btnN0)
        Me.Controls.Add(Me.btnNPt)
        Me.Controls.Add(Me.tbInput)
        Me.Controls.Add(Me.tbStatus)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "PluginForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "On-Screen Keyboard / Calculator"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbStatus As System.Windows.Forms.TextBox
    Friend WithEvents tbInput As System.Windows.Forms.TextBox
    Friend WithEvents btnNPt As System.Windows.Forms.Button
    Friend WithEvents btnN0 As System.Windows.Forms.Button
    Friend WithEvents btnN1 As System.Windows.Forms.Button
    Friend WithEvents btnN2 As System.Windows.Forms.Button
    Friend WithEvents btnN3 As System.Windows.Forms.Button
    Friend WithEvents btnN4 As System.Windows.Forms.Button
    Friend WithEvents btnN5 As System.Windows.Forms.Button
    Friend WithEvents btnN6 As System.Windows.Forms.Button
    Friend WithEvents btnN7 As System.Windows.Forms.Button
    Friend WithEvents btnN8 As System.Windows.Forms.Button
    Friend WithEvents btnN9 As System.Windows.Forms.Button
    Friend WithEvents btnESC As System.Windows.Forms.Button
    Friend WithEvents btnDiv As System.Windows.Forms.Button
    Friend WithEvents btnMul As System.Windows.Forms.Button
    Friend WithEvents btnMin As System.Windows.Forms.Button
    Friend WithEvents btnPlus As System.Windows.Forms.Button
    Friend WithEvents btnNEnt As System.Windows.Forms.Button
    Friend WithEvents btnFn As System.Windows.Forms.Button
    Friend WithEvents btnErs As System.Windows.Forms.Button
    Friend WithEvents btnPrntEnd As System.Windows.Forms.Button
    Friend WithEvents btnPrntBgn As System.Windows.Forms.Button
    Friend WithEvents btnMC As System.Windows.Forms.Button
    Friend WithEvents btnMR As System.Windows.Forms.Button
    Friend WithEvents btnMS As System.Windows.Forms.Button
    Friend WithEvents btnCLRRST As System.Windows.Forms.Button
    Friend WithEvents btnEqu As System.Windows.Forms.Button
    Friend WithEvents btnFscln As System.Windows.Forms.Button
    Friend WithEvents btnFhash As System.Windows.Forms.Button

End Class
