<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExcelColumns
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
        Me.cmdGenerate = New System.Windows.Forms.Button()
        Me.lstExcelVersion = New System.Windows.Forms.ComboBox()
        Me.lblExcelVersion = New System.Windows.Forms.Label()
        Me.grpGenerateOrLoadColumns = New System.Windows.Forms.GroupBox()
        Me.grpShowByIndex = New System.Windows.Forms.GroupBox()
        Me.lblColumnLetter1 = New System.Windows.Forms.Label()
        Me.txtColumnLetter1 = New System.Windows.Forms.TextBox()
        Me.lblColumnIndex1 = New System.Windows.Forms.Label()
        Me.lstColumnIndex1 = New System.Windows.Forms.ComboBox()
        Me.grpShowByLetter = New System.Windows.Forms.GroupBox()
        Me.lblColumnLetter2 = New System.Windows.Forms.Label()
        Me.lblColumnIndex2 = New System.Windows.Forms.Label()
        Me.txtColumnLetter2 = New System.Windows.Forms.TextBox()
        Me.lstColumnIndex2 = New System.Windows.Forms.ComboBox()
        Me.grpGenerateOrLoadColumns.SuspendLayout
        Me.grpShowByIndex.SuspendLayout
        Me.grpShowByLetter.SuspendLayout
        Me.SuspendLayout
        '
        'cmdGenerate
        '
        Me.cmdGenerate.Location = New System.Drawing.Point(122, 46)
        Me.cmdGenerate.Name = "cmdGenerate"
        Me.cmdGenerate.Size = New System.Drawing.Size(140, 23)
        Me.cmdGenerate.TabIndex = 0
        Me.cmdGenerate.Text = "Generate Excel Columns"
        Me.cmdGenerate.UseVisualStyleBackColor = true
        '
        'lstExcelVersion
        '
        Me.lstExcelVersion.FormattingEnabled = true
        Me.lstExcelVersion.Location = New System.Drawing.Point(122, 19)
        Me.lstExcelVersion.Name = "lstExcelVersion"
        Me.lstExcelVersion.Size = New System.Drawing.Size(140, 21)
        Me.lstExcelVersion.TabIndex = 1
        '
        'lblExcelVersion
        '
        Me.lblExcelVersion.AutoSize = true
        Me.lblExcelVersion.Location = New System.Drawing.Point(6, 22)
        Me.lblExcelVersion.Name = "lblExcelVersion"
        Me.lblExcelVersion.Size = New System.Drawing.Size(71, 13)
        Me.lblExcelVersion.TabIndex = 2
        Me.lblExcelVersion.Text = "Excel Version"
        '
        'grpGenerateOrLoadColumns
        '
        Me.grpGenerateOrLoadColumns.Controls.Add(Me.cmdGenerate)
        Me.grpGenerateOrLoadColumns.Controls.Add(Me.lstExcelVersion)
        Me.grpGenerateOrLoadColumns.Controls.Add(Me.lblExcelVersion)
        Me.grpGenerateOrLoadColumns.Location = New System.Drawing.Point(12, 12)
        Me.grpGenerateOrLoadColumns.Name = "grpGenerateOrLoadColumns"
        Me.grpGenerateOrLoadColumns.Size = New System.Drawing.Size(268, 80)
        Me.grpGenerateOrLoadColumns.TabIndex = 7
        Me.grpGenerateOrLoadColumns.TabStop = false
        Me.grpGenerateOrLoadColumns.Text = "Generate/Load Excel Columns"
        '
        'grpShowByIndex
        '
        Me.grpShowByIndex.Controls.Add(Me.lblColumnLetter1)
        Me.grpShowByIndex.Controls.Add(Me.txtColumnLetter1)
        Me.grpShowByIndex.Controls.Add(Me.lblColumnIndex1)
        Me.grpShowByIndex.Controls.Add(Me.lstColumnIndex1)
        Me.grpShowByIndex.Location = New System.Drawing.Point(12, 98)
        Me.grpShowByIndex.Name = "grpShowByIndex"
        Me.grpShowByIndex.Size = New System.Drawing.Size(268, 80)
        Me.grpShowByIndex.TabIndex = 8
        Me.grpShowByIndex.TabStop = false
        Me.grpShowByIndex.Text = "Show Letter by Index"
        '
        'lblColumnLetter1
        '
        Me.lblColumnLetter1.AutoSize = true
        Me.lblColumnLetter1.Location = New System.Drawing.Point(6, 50)
        Me.lblColumnLetter1.Name = "lblColumnLetter1"
        Me.lblColumnLetter1.Size = New System.Drawing.Size(72, 13)
        Me.lblColumnLetter1.TabIndex = 10
        Me.lblColumnLetter1.Text = "Column Letter"
        '
        'txtColumnLetter1
        '
        Me.txtColumnLetter1.Location = New System.Drawing.Point(122, 47)
        Me.txtColumnLetter1.Name = "txtColumnLetter1"
        Me.txtColumnLetter1.Size = New System.Drawing.Size(140, 20)
        Me.txtColumnLetter1.TabIndex = 9
        '
        'lblColumnIndex1
        '
        Me.lblColumnIndex1.AutoSize = true
        Me.lblColumnIndex1.Location = New System.Drawing.Point(6, 22)
        Me.lblColumnIndex1.Name = "lblColumnIndex1"
        Me.lblColumnIndex1.Size = New System.Drawing.Size(104, 13)
        Me.lblColumnIndex1.TabIndex = 8
        Me.lblColumnIndex1.Text = "Select Column Index"
        '
        'lstColumnIndex1
        '
        Me.lstColumnIndex1.FormattingEnabled = true
        Me.lstColumnIndex1.Location = New System.Drawing.Point(122, 19)
        Me.lstColumnIndex1.Name = "lstColumnIndex1"
        Me.lstColumnIndex1.Size = New System.Drawing.Size(140, 21)
        Me.lstColumnIndex1.TabIndex = 7
        '
        'grpShowByLetter
        '
        Me.grpShowByLetter.Controls.Add(Me.lblColumnLetter2)
        Me.grpShowByLetter.Controls.Add(Me.lblColumnIndex2)
        Me.grpShowByLetter.Controls.Add(Me.txtColumnLetter2)
        Me.grpShowByLetter.Controls.Add(Me.lstColumnIndex2)
        Me.grpShowByLetter.Location = New System.Drawing.Point(12, 184)
        Me.grpShowByLetter.Name = "grpShowByLetter"
        Me.grpShowByLetter.Size = New System.Drawing.Size(268, 80)
        Me.grpShowByLetter.TabIndex = 11
        Me.grpShowByLetter.TabStop = false
        Me.grpShowByLetter.Text = "Show Index by Letter"
        '
        'lblColumnLetter2
        '
        Me.lblColumnLetter2.AutoSize = true
        Me.lblColumnLetter2.Location = New System.Drawing.Point(6, 22)
        Me.lblColumnLetter2.Name = "lblColumnLetter2"
        Me.lblColumnLetter2.Size = New System.Drawing.Size(99, 13)
        Me.lblColumnLetter2.TabIndex = 10
        Me.lblColumnLetter2.Text = "Type Column Letter"
        '
        'lblColumnIndex2
        '
        Me.lblColumnIndex2.AutoSize = true
        Me.lblColumnIndex2.Location = New System.Drawing.Point(6, 48)
        Me.lblColumnIndex2.Name = "lblColumnIndex2"
        Me.lblColumnIndex2.Size = New System.Drawing.Size(71, 13)
        Me.lblColumnIndex2.TabIndex = 8
        Me.lblColumnIndex2.Text = "Column Index"
        '
        'txtColumnLetter2
        '
        Me.txtColumnLetter2.Location = New System.Drawing.Point(122, 19)
        Me.txtColumnLetter2.Name = "txtColumnLetter2"
        Me.txtColumnLetter2.Size = New System.Drawing.Size(140, 20)
        Me.txtColumnLetter2.TabIndex = 9
        '
        'lstColumnIndex2
        '
        Me.lstColumnIndex2.FormattingEnabled = true
        Me.lstColumnIndex2.Location = New System.Drawing.Point(122, 45)
        Me.lstColumnIndex2.Name = "lstColumnIndex2"
        Me.lstColumnIndex2.Size = New System.Drawing.Size(140, 21)
        Me.lstColumnIndex2.TabIndex = 7
        '
        'ExcelColumns
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 277)
        Me.Controls.Add(Me.grpShowByLetter)
        Me.Controls.Add(Me.grpShowByIndex)
        Me.Controls.Add(Me.grpGenerateOrLoadColumns)
        Me.Name = "ExcelColumns"
        Me.ShowIcon = false
        Me.Text = "Excel Columns"
        Me.grpGenerateOrLoadColumns.ResumeLayout(false)
        Me.grpGenerateOrLoadColumns.PerformLayout
        Me.grpShowByIndex.ResumeLayout(false)
        Me.grpShowByIndex.PerformLayout
        Me.grpShowByLetter.ResumeLayout(false)
        Me.grpShowByLetter.PerformLayout
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents cmdGenerate As System.Windows.Forms.Button
    Friend WithEvents lstExcelVersion As System.Windows.Forms.ComboBox
    Friend WithEvents lblExcelVersion As System.Windows.Forms.Label
    Friend WithEvents grpGenerateOrLoadColumns As System.Windows.Forms.GroupBox
    Friend WithEvents grpShowByIndex As System.Windows.Forms.GroupBox
    Friend WithEvents lblColumnLetter1 As System.Windows.Forms.Label
    Friend WithEvents txtColumnLetter1 As System.Windows.Forms.TextBox
    Friend WithEvents lblColumnIndex1 As System.Windows.Forms.Label
    Friend WithEvents lstColumnIndex1 As System.Windows.Forms.ComboBox
    Friend WithEvents grpShowByLetter As System.Windows.Forms.GroupBox
    Friend WithEvents lblColumnLetter2 As System.Windows.Forms.Label
    Friend WithEvents lblColumnIndex2 As System.Windows.Forms.Label
    Friend WithEvents txtColumnLetter2 As System.Windows.Forms.TextBox
    Friend WithEvents lstColumnIndex2 As System.Windows.Forms.ComboBox

End Class
