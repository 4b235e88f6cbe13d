<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTheme
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTheme))
        Me.GridData = New FlexCell.Grid
        Me.Btn1 = New System.Windows.Forms.Button
        Me.Btn2 = New System.Windows.Forms.Button
        Me.Grid1 = New FlexCell.Grid
        Me.Btn3 = New System.Windows.Forms.Button
        Me.Grid2 = New FlexCell.Grid
        Me.Btn4 = New System.Windows.Forms.Button
        Me.Grid3 = New FlexCell.Grid
        Me.Btn5 = New System.Windows.Forms.Button
        Me.Grid4 = New FlexCell.Grid
        Me.Btn6 = New System.Windows.Forms.Button
        Me.Grid5 = New FlexCell.Grid
        Me.Btn7 = New System.Windows.Forms.Button
        Me.Grid6 = New FlexCell.Grid
        Me.Btn8 = New System.Windows.Forms.Button
        Me.Grid7 = New FlexCell.Grid
        Me.Grid8 = New FlexCell.Grid
        Me.SuspendLayout()
        '
        'GridData
        '
        Me.GridData.AllowUserSort = True
        Me.GridData.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.GridData.BackColorBkg = System.Drawing.Color.White
        Me.GridData.BackColorFixed = System.Drawing.Color.Gainsboro
        Me.GridData.BackColorFixedSel = System.Drawing.Color.SaddleBrown
        Me.GridData.BackColorSel = System.Drawing.Color.SandyBrown
        Me.GridData.BorderStyle = FlexCell.Grid.BorderStyleEnum.FixedSingle
        Me.GridData.CellBorderColorFixed = System.Drawing.Color.Silver
        Me.GridData.CheckedImage = CType(resources.GetObject("GridData.CheckedImage"), System.Drawing.Bitmap)
        Me.GridData.Cols = 3
        Me.GridData.DefaultFont = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridData.DefaultRowHeight = CType(20, Short)
        Me.GridData.DisplayRowNumber = True
        Me.GridData.FixedRowColStyle = FlexCell.Grid.FixedRowColStyleEnum.XP
        Me.GridData.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridData.GridColor = System.Drawing.Color.LightPink
        Me.GridData.Location = New System.Drawing.Point(14, 53)
        Me.GridData.Name = "GridData"
        Me.GridData.Rows = 3
        Me.GridData.Size = New System.Drawing.Size(224, 80)
        Me.GridData.TabIndex = 5749
        Me.GridData.UncheckedImage = CType(resources.GetObject("GridData.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Btn1
        '
        Me.Btn1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn1.Location = New System.Drawing.Point(70, 24)
        Me.Btn1.Name = "Btn1"
        Me.Btn1.Size = New System.Drawing.Size(93, 23)
        Me.Btn1.TabIndex = 5750
        Me.Btn1.Tag = "194, 217, 247"
        Me.Btn1.Text = "1 - Blue Sky"
        Me.Btn1.UseVisualStyleBackColor = True
        '
        'Btn2
        '
        Me.Btn2.BackColor = System.Drawing.Color.Gainsboro
        Me.Btn2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn2.Location = New System.Drawing.Point(319, 24)
        Me.Btn2.Name = "Btn2"
        Me.Btn2.Size = New System.Drawing.Size(93, 23)
        Me.Btn2.TabIndex = 5751
        Me.Btn2.Text = "2 - Gainsboro"
        Me.Btn2.UseVisualStyleBackColor = False
        '
        'Grid1
        '
        Me.Grid1.AllowUserSort = True
        Me.Grid1.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.Grid1.BackColorBkg = System.Drawing.Color.White
        Me.Grid1.BackColorFixed = System.Drawing.Color.Gainsboro
        Me.Grid1.BackColorFixedSel = System.Drawing.Color.SaddleBrown
        Me.Grid1.BackColorSel = System.Drawing.Color.SandyBrown
        Me.Grid1.BorderStyle = FlexCell.Grid.BorderStyleEnum.FixedSingle
        Me.Grid1.CellBorderColorFixed = System.Drawing.Color.Silver
        Me.Grid1.CheckedImage = CType(resources.GetObject("Grid1.CheckedImage"), System.Drawing.Bitmap)
        Me.Grid1.Cols = 3
        Me.Grid1.DefaultFont = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid1.DefaultRowHeight = CType(20, Short)
        Me.Grid1.DisplayRowNumber = True
        Me.Grid1.FixedRowColStyle = FlexCell.Grid.FixedRowColStyleEnum.XP
        Me.Grid1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid1.GridColor = System.Drawing.Color.LightPink
        Me.Grid1.Location = New System.Drawing.Point(249, 53)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.Rows = 3
        Me.Grid1.Size = New System.Drawing.Size(224, 80)
        Me.Grid1.TabIndex = 5752
        Me.Grid1.UncheckedImage = CType(resources.GetObject("Grid1.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Btn3
        '
        Me.Btn3.BackColor = System.Drawing.Color.DarkGray
        Me.Btn3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn3.Location = New System.Drawing.Point(548, 24)
        Me.Btn3.Name = "Btn3"
        Me.Btn3.Size = New System.Drawing.Size(93, 23)
        Me.Btn3.TabIndex = 5753
        Me.Btn3.Text = "3 - DarkGray"
        Me.Btn3.UseVisualStyleBackColor = False
        '
        'Grid2
        '
        Me.Grid2.AllowUserSort = True
        Me.Grid2.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.Grid2.BackColorBkg = System.Drawing.Color.White
        Me.Grid2.BackColorFixed = System.Drawing.Color.Gainsboro
        Me.Grid2.BackColorFixedSel = System.Drawing.Color.SaddleBrown
        Me.Grid2.BackColorSel = System.Drawing.Color.SandyBrown
        Me.Grid2.BorderStyle = FlexCell.Grid.BorderStyleEnum.FixedSingle
        Me.Grid2.CellBorderColorFixed = System.Drawing.Color.Silver
        Me.Grid2.CheckedImage = CType(resources.GetObject("Grid2.CheckedImage"), System.Drawing.Bitmap)
        Me.Grid2.Cols = 3
        Me.Grid2.DefaultFont = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid2.DefaultRowHeight = CType(20, Short)
        Me.Grid2.DisplayRowNumber = True
        Me.Grid2.FixedRowColStyle = FlexCell.Grid.FixedRowColStyleEnum.XP
        Me.Grid2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid2.GridColor = System.Drawing.Color.LightPink
        Me.Grid2.Location = New System.Drawing.Point(483, 53)
        Me.Grid2.Name = "Grid2"
        Me.Grid2.Rows = 3
        Me.Grid2.Size = New System.Drawing.Size(224, 80)
        Me.Grid2.TabIndex = 5754
        Me.Grid2.UncheckedImage = CType(resources.GetObject("Grid2.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Btn4
        '
        Me.Btn4.BackColor = System.Drawing.Color.Lavender
        Me.Btn4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn4.Location = New System.Drawing.Point(194, 157)
        Me.Btn4.Name = "Btn4"
        Me.Btn4.Size = New System.Drawing.Size(93, 23)
        Me.Btn4.TabIndex = 5755
        Me.Btn4.Text = "4 - Lavender"
        Me.Btn4.UseVisualStyleBackColor = False
        '
        'Grid3
        '
        Me.Grid3.AllowUserSort = True
        Me.Grid3.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.Grid3.BackColorBkg = System.Drawing.Color.White
        Me.Grid3.BackColorFixed = System.Drawing.Color.Gainsboro
        Me.Grid3.BackColorFixedSel = System.Drawing.Color.SaddleBrown
        Me.Grid3.BackColorSel = System.Drawing.Color.SandyBrown
        Me.Grid3.BorderStyle = FlexCell.Grid.BorderStyleEnum.FixedSingle
        Me.Grid3.CellBorderColorFixed = System.Drawing.Color.Silver
        Me.Grid3.CheckedImage = CType(resources.GetObject("Grid3.CheckedImage"), System.Drawing.Bitmap)
        Me.Grid3.Cols = 3
        Me.Grid3.DefaultFont = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid3.DefaultRowHeight = CType(20, Short)
        Me.Grid3.DisplayRowNumber = True
        Me.Grid3.FixedRowColStyle = FlexCell.Grid.FixedRowColStyleEnum.XP
        Me.Grid3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid3.GridColor = System.Drawing.Color.LightPink
        Me.Grid3.Location = New System.Drawing.Point(124, 186)
        Me.Grid3.Name = "Grid3"
        Me.Grid3.Rows = 3
        Me.Grid3.Size = New System.Drawing.Size(224, 80)
        Me.Grid3.TabIndex = 5756
        Me.Grid3.UncheckedImage = CType(resources.GetObject("Grid3.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Btn5
        '
        Me.Btn5.BackColor = System.Drawing.Color.White
        Me.Btn5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn5.Location = New System.Drawing.Point(428, 157)
        Me.Btn5.Name = "Btn5"
        Me.Btn5.Size = New System.Drawing.Size(93, 23)
        Me.Btn5.TabIndex = 5757
        Me.Btn5.Text = "5 - White"
        Me.Btn5.UseVisualStyleBackColor = False
        '
        'Grid4
        '
        Me.Grid4.AllowUserSort = True
        Me.Grid4.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.Grid4.BackColorBkg = System.Drawing.Color.White
        Me.Grid4.BackColorFixed = System.Drawing.Color.Gainsboro
        Me.Grid4.BackColorFixedSel = System.Drawing.Color.SaddleBrown
        Me.Grid4.BackColorSel = System.Drawing.Color.SandyBrown
        Me.Grid4.BorderStyle = FlexCell.Grid.BorderStyleEnum.FixedSingle
        Me.Grid4.CellBorderColorFixed = System.Drawing.Color.Silver
        Me.Grid4.CheckedImage = CType(resources.GetObject("Grid4.CheckedImage"), System.Drawing.Bitmap)
        Me.Grid4.Cols = 3
        Me.Grid4.DefaultFont = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid4.DefaultRowHeight = CType(20, Short)
        Me.Grid4.DisplayRowNumber = True
        Me.Grid4.FixedRowColStyle = FlexCell.Grid.FixedRowColStyleEnum.XP
        Me.Grid4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid4.GridColor = System.Drawing.Color.LightPink
        Me.Grid4.Location = New System.Drawing.Point(354, 186)
        Me.Grid4.Name = "Grid4"
        Me.Grid4.Rows = 3
        Me.Grid4.Size = New System.Drawing.Size(224, 80)
        Me.Grid4.TabIndex = 5758
        Me.Grid4.UncheckedImage = CType(resources.GetObject("Grid4.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Btn6
        '
        Me.Btn6.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Btn6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn6.Location = New System.Drawing.Point(43, 289)
        Me.Btn6.Name = "Btn6"
        Me.Btn6.Size = New System.Drawing.Size(167, 23)
        Me.Btn6.TabIndex = 5759
        Me.Btn6.Text = "6 - InactiveCaptionText"
        Me.Btn6.UseVisualStyleBackColor = False
        '
        'Grid5
        '
        Me.Grid5.AllowUserSort = True
        Me.Grid5.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.Grid5.BackColorBkg = System.Drawing.Color.White
        Me.Grid5.BackColorFixed = System.Drawing.Color.Gainsboro
        Me.Grid5.BackColorFixedSel = System.Drawing.Color.SaddleBrown
        Me.Grid5.BackColorSel = System.Drawing.Color.SandyBrown
        Me.Grid5.BorderStyle = FlexCell.Grid.BorderStyleEnum.FixedSingle
        Me.Grid5.CellBorderColorFixed = System.Drawing.Color.Silver
        Me.Grid5.CheckedImage = CType(resources.GetObject("Grid5.CheckedImage"), System.Drawing.Bitmap)
        Me.Grid5.Cols = 3
        Me.Grid5.DefaultFont = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid5.DefaultRowHeight = CType(20, Short)
        Me.Grid5.DisplayRowNumber = True
        Me.Grid5.FixedRowColStyle = FlexCell.Grid.FixedRowColStyleEnum.XP
        Me.Grid5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid5.GridColor = System.Drawing.Color.LightPink
        Me.Grid5.Location = New System.Drawing.Point(14, 318)
        Me.Grid5.Name = "Grid5"
        Me.Grid5.Rows = 3
        Me.Grid5.Size = New System.Drawing.Size(224, 80)
        Me.Grid5.TabIndex = 5760
        Me.Grid5.UncheckedImage = CType(resources.GetObject("Grid5.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Btn7
        '
        Me.Btn7.BackColor = System.Drawing.Color.LightGray
        Me.Btn7.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn7.Location = New System.Drawing.Point(319, 289)
        Me.Btn7.Name = "Btn7"
        Me.Btn7.Size = New System.Drawing.Size(93, 23)
        Me.Btn7.TabIndex = 5761
        Me.Btn7.Text = "7 - LightGray"
        Me.Btn7.UseVisualStyleBackColor = False
        '
        'Grid6
        '
        Me.Grid6.AllowUserSort = True
        Me.Grid6.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.Grid6.BackColorBkg = System.Drawing.Color.White
        Me.Grid6.BackColorFixed = System.Drawing.Color.Gainsboro
        Me.Grid6.BackColorFixedSel = System.Drawing.Color.SaddleBrown
        Me.Grid6.BackColorSel = System.Drawing.Color.SandyBrown
        Me.Grid6.BorderStyle = FlexCell.Grid.BorderStyleEnum.FixedSingle
        Me.Grid6.CellBorderColorFixed = System.Drawing.Color.Silver
        Me.Grid6.CheckedImage = CType(resources.GetObject("Grid6.CheckedImage"), System.Drawing.Bitmap)
        Me.Grid6.Cols = 3
        Me.Grid6.DefaultFont = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid6.DefaultRowHeight = CType(20, Short)
        Me.Grid6.DisplayRowNumber = True
        Me.Grid6.FixedRowColStyle = FlexCell.Grid.FixedRowColStyleEnum.XP
        Me.Grid6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid6.GridColor = System.Drawing.Color.LightPink
        Me.Grid6.Location = New System.Drawing.Point(249, 318)
        Me.Grid6.Name = "Grid6"
        Me.Grid6.Rows = 3
        Me.Grid6.Size = New System.Drawing.Size(224, 80)
        Me.Grid6.TabIndex = 5762
        Me.Grid6.UncheckedImage = CType(resources.GetObject("Grid6.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Btn8
        '
        Me.Btn8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Btn8.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn8.Location = New System.Drawing.Point(534, 289)
        Me.Btn8.Name = "Btn8"
        Me.Btn8.Size = New System.Drawing.Size(112, 23)
        Me.Btn8.TabIndex = 5763
        Me.Btn8.Tag = "7"
        Me.Btn8.Text = "8 - WhiteSmoke"
        Me.Btn8.UseVisualStyleBackColor = False
        '
        'Grid7
        '
        Me.Grid7.AllowUserSort = True
        Me.Grid7.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.Grid7.BackColorBkg = System.Drawing.Color.White
        Me.Grid7.BackColorFixed = System.Drawing.Color.Gainsboro
        Me.Grid7.BackColorFixedSel = System.Drawing.Color.SaddleBrown
        Me.Grid7.BackColorSel = System.Drawing.Color.SandyBrown
        Me.Grid7.BorderStyle = FlexCell.Grid.BorderStyleEnum.FixedSingle
        Me.Grid7.CellBorderColorFixed = System.Drawing.Color.Silver
        Me.Grid7.CheckedImage = CType(resources.GetObject("Grid7.CheckedImage"), System.Drawing.Bitmap)
        Me.Grid7.Cols = 3
        Me.Grid7.DefaultFont = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid7.DefaultRowHeight = CType(20, Short)
        Me.Grid7.DisplayRowNumber = True
        Me.Grid7.FixedRowColStyle = FlexCell.Grid.FixedRowColStyleEnum.XP
        Me.Grid7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid7.GridColor = System.Drawing.Color.LightPink
        Me.Grid7.Location = New System.Drawing.Point(483, 318)
        Me.Grid7.Name = "Grid7"
        Me.Grid7.Rows = 3
        Me.Grid7.Size = New System.Drawing.Size(224, 80)
        Me.Grid7.TabIndex = 5764
        Me.Grid7.UncheckedImage = CType(resources.GetObject("Grid7.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Grid8
        '
        Me.Grid8.AllowUserSort = True
        Me.Grid8.BackColor1 = System.Drawing.Color.AliceBlue
        Me.Grid8.BackColor2 = System.Drawing.Color.LightSteelBlue
        Me.Grid8.BackColorBkg = System.Drawing.Color.White
        Me.Grid8.BackColorFixed = System.Drawing.Color.Gainsboro
        Me.Grid8.BackColorFixedSel = System.Drawing.Color.Transparent
        Me.Grid8.BackColorSel = System.Drawing.Color.SandyBrown
        Me.Grid8.BorderStyle = FlexCell.Grid.BorderStyleEnum.FixedSingle
        Me.Grid8.CellBorderColorFixed = System.Drawing.Color.Silver
        Me.Grid8.CheckedImage = CType(resources.GetObject("Grid8.CheckedImage"), System.Drawing.Bitmap)
        Me.Grid8.Cols = 3
        Me.Grid8.DefaultFont = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid8.DefaultRowHeight = CType(20, Short)
        Me.Grid8.DisplayRowNumber = True
        Me.Grid8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid8.GridColor = System.Drawing.Color.Transparent
        Me.Grid8.Location = New System.Drawing.Point(14, 422)
        Me.Grid8.Name = "Grid8"
        Me.Grid8.Rows = 3
        Me.Grid8.Size = New System.Drawing.Size(693, 105)
        Me.Grid8.TabIndex = 5765
        Me.Grid8.UncheckedImage = CType(resources.GetObject("Grid8.UncheckedImage"), System.Drawing.Bitmap)
        '
        'FrmTheme
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(737, 539)
        Me.Controls.Add(Me.Grid8)
        Me.Controls.Add(Me.Grid7)
        Me.Controls.Add(Me.Btn8)
        Me.Controls.Add(Me.Grid6)
        Me.Controls.Add(Me.Btn7)
        Me.Controls.Add(Me.Grid5)
        Me.Controls.Add(Me.Btn6)
        Me.Controls.Add(Me.Grid4)
        Me.Controls.Add(Me.Btn5)
        Me.Controls.Add(Me.Grid3)
        Me.Controls.Add(Me.Btn4)
        Me.Controls.Add(Me.Grid2)
        Me.Controls.Add(Me.Btn3)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.Btn2)
        Me.Controls.Add(Me.Btn1)
        Me.Controls.Add(Me.GridData)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "FrmTheme"
        Me.Text = "Theme Setting"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GridData As FlexCell.Grid
    Friend WithEvents Btn1 As System.Windows.Forms.Button
    Friend WithEvents Btn2 As System.Windows.Forms.Button
    Friend WithEvents Grid1 As FlexCell.Grid
    Friend WithEvents Btn3 As System.Windows.Forms.Button
    Friend WithEvents Grid2 As FlexCell.Grid
    Friend WithEvents Btn4 As System.Windows.Forms.Button
    Friend WithEvents Grid3 As FlexCell.Grid
    Friend WithEvents Btn5 As System.Windows.Forms.Button
    Friend WithEvents Grid4 As FlexCell.Grid
    Friend WithEvents Btn6 As System.Windows.Forms.Button
    Friend WithEvents Grid5 As FlexCell.Grid
    Friend WithEvents Btn7 As System.Windows.Forms.Button
    Friend WithEvents Grid6 As FlexCell.Grid
    Friend WithEvents Btn8 As System.Windows.Forms.Button
    Friend WithEvents Grid7 As FlexCell.Grid
    Friend WithEvents Grid8 As FlexCell.Grid
End Class
