<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class TaskPaneChartStart
    Inherits ObroVik.XL.ADXExcelTaskPane

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.LblSelection = New System.Windows.Forms.Label()
        Me.LblEdit = New System.Windows.Forms.Label()
        Me.BtnFormatting = New System.Windows.Forms.Button()
        Me.BtnLabels = New System.Windows.Forms.Button()
        Me.LblMarkers = New System.Windows.Forms.Label()
        Me.BtnVarLineAdd = New System.Windows.Forms.Button()
        Me.BtnVarLineEdit = New System.Windows.Forms.Button()
        Me.LblData = New System.Windows.Forms.Label()
        Me.BtnSourceData = New System.Windows.Forms.Button()
        Me.CheckShowStart = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'LblTitle
        '
        Me.LblTitle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblTitle.Location = New System.Drawing.Point(20, 16)
        Me.LblTitle.Size = New System.Drawing.Size(340, 26)
        Me.LblTitle.Text = "Chart tools"
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.TabIndex = 0
        '
        'LblSelection
        '
        Me.LblSelection.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.LblSelection.Location = New System.Drawing.Point(20, 46)
        Me.LblSelection.Size = New System.Drawing.Size(340, 20)
        Me.LblSelection.Text = ""
        Me.LblSelection.Name = "LblSelection"
        Me.LblSelection.TabIndex = 1
        '
        'LblEdit
        '
        Me.LblEdit.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblEdit.Location = New System.Drawing.Point(20, 80)
        Me.LblEdit.Size = New System.Drawing.Size(340, 20)
        Me.LblEdit.Text = "Format the chart"
        Me.LblEdit.Name = "LblEdit"
        Me.LblEdit.TabIndex = 2
        '
        'BtnFormatting
        '
        Me.BtnFormatting.BackColor = System.Drawing.Color.White
        Me.BtnFormatting.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.BtnFormatting.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.BtnFormatting.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFormatting.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnFormatting.Location = New System.Drawing.Point(20, 104)
        Me.BtnFormatting.Size = New System.Drawing.Size(340, 40)
        Me.BtnFormatting.Text = "Formatting"
        Me.BtnFormatting.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnFormatting.UseVisualStyleBackColor = False
        Me.BtnFormatting.Name = "BtnFormatting"
        Me.BtnFormatting.TabIndex = 3
        '
        'BtnLabels
        '
        Me.BtnLabels.BackColor = System.Drawing.Color.White
        Me.BtnLabels.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.BtnLabels.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.BtnLabels.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLabels.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnLabels.Location = New System.Drawing.Point(20, 150)
        Me.BtnLabels.Size = New System.Drawing.Size(340, 40)
        Me.BtnLabels.Text = "Labels"
        Me.BtnLabels.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLabels.UseVisualStyleBackColor = False
        Me.BtnLabels.Name = "BtnLabels"
        Me.BtnLabels.TabIndex = 4
        '
        'LblMarkers
        '
        Me.LblMarkers.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblMarkers.Location = New System.Drawing.Point(20, 204)
        Me.LblMarkers.Size = New System.Drawing.Size(340, 20)
        Me.LblMarkers.Text = "Difference markers"
        Me.LblMarkers.Name = "LblMarkers"
        Me.LblMarkers.TabIndex = 5
        '
        'BtnVarLineAdd
        '
        Me.BtnVarLineAdd.BackColor = System.Drawing.Color.White
        Me.BtnVarLineAdd.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.BtnVarLineAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.BtnVarLineAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnVarLineAdd.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnVarLineAdd.Location = New System.Drawing.Point(20, 228)
        Me.BtnVarLineAdd.Size = New System.Drawing.Size(340, 40)
        Me.BtnVarLineAdd.Text = "Add a difference marker"
        Me.BtnVarLineAdd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnVarLineAdd.UseVisualStyleBackColor = False
        Me.BtnVarLineAdd.Name = "BtnVarLineAdd"
        Me.BtnVarLineAdd.TabIndex = 6
        '
        'BtnVarLineEdit
        '
        Me.BtnVarLineEdit.BackColor = System.Drawing.Color.White
        Me.BtnVarLineEdit.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.BtnVarLineEdit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.BtnVarLineEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnVarLineEdit.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnVarLineEdit.Location = New System.Drawing.Point(20, 274)
        Me.BtnVarLineEdit.Size = New System.Drawing.Size(340, 40)
        Me.BtnVarLineEdit.Text = "Edit difference markers"
        Me.BtnVarLineEdit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnVarLineEdit.UseVisualStyleBackColor = False
        Me.BtnVarLineEdit.Name = "BtnVarLineEdit"
        Me.BtnVarLineEdit.TabIndex = 7
        '
        'LblData
        '
        Me.LblData.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblData.Location = New System.Drawing.Point(20, 328)
        Me.LblData.Size = New System.Drawing.Size(340, 20)
        Me.LblData.Text = "Data"
        Me.LblData.Name = "LblData"
        Me.LblData.TabIndex = 8
        '
        'BtnSourceData
        '
        Me.BtnSourceData.BackColor = System.Drawing.Color.White
        Me.BtnSourceData.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.BtnSourceData.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.BtnSourceData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSourceData.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnSourceData.Location = New System.Drawing.Point(20, 352)
        Me.BtnSourceData.Size = New System.Drawing.Size(340, 40)
        Me.BtnSourceData.Text = "Source data"
        Me.BtnSourceData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSourceData.UseVisualStyleBackColor = False
        Me.BtnSourceData.Name = "BtnSourceData"
        Me.BtnSourceData.TabIndex = 9
        '
        'CheckShowStart
        '
        Me.CheckShowStart.Location = New System.Drawing.Point(20, 414)
        Me.CheckShowStart.Size = New System.Drawing.Size(340, 22)
        Me.CheckShowStart.Text = "Show this pane when a chart is selected"
        Me.CheckShowStart.UseVisualStyleBackColor = True
        Me.CheckShowStart.Name = "CheckShowStart"
        Me.CheckShowStart.TabIndex = 10
        '
        'TaskPaneChartStart
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(380, 460)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Text = "Chart tools"
        Me.Controls.Add(Me.LblTitle)
        Me.Controls.Add(Me.LblSelection)
        Me.Controls.Add(Me.LblEdit)
        Me.Controls.Add(Me.BtnFormatting)
        Me.Controls.Add(Me.BtnLabels)
        Me.Controls.Add(Me.LblMarkers)
        Me.Controls.Add(Me.BtnVarLineAdd)
        Me.Controls.Add(Me.BtnVarLineEdit)
        Me.Controls.Add(Me.LblData)
        Me.Controls.Add(Me.BtnSourceData)
        Me.Controls.Add(Me.CheckShowStart)
        Me.Name = "TaskPaneChartStart"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LblTitle As System.Windows.Forms.Label
    Friend WithEvents LblSelection As System.Windows.Forms.Label
    Friend WithEvents LblEdit As System.Windows.Forms.Label
    Friend WithEvents BtnFormatting As System.Windows.Forms.Button
    Friend WithEvents BtnLabels As System.Windows.Forms.Button
    Friend WithEvents LblMarkers As System.Windows.Forms.Label
    Friend WithEvents BtnVarLineAdd As System.Windows.Forms.Button
    Friend WithEvents BtnVarLineEdit As System.Windows.Forms.Button
    Friend WithEvents LblData As System.Windows.Forms.Label
    Friend WithEvents BtnSourceData As System.Windows.Forms.Button
    Friend WithEvents CheckShowStart As System.Windows.Forms.CheckBox
End Class
