<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmBarcodeMaster
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents PnlBorder As System.Windows.Forms.Panel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmBarcodeMaster))
        Me.components = New System.ComponentModel.Container()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.GridData = New FlexCell.Grid()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.TxtProdName = New NewTexBoxControl.BISPLTextBox()
        Me.BtnClear = New System.Windows.Forms.Button()
        Me.BtnEditBatch = New System.Windows.Forms.Button()
        Me.LLBImpCSV = New System.Windows.Forms.LinkLabel()
        Me.LLBExpCSV = New System.Windows.Forms.LinkLabel()
        Me.ChkUploadBatch = New System.Windows.Forms.CheckBox()
        Me.ChkUploadProduct = New System.Windows.Forms.CheckBox()
        Me.PnlBorder = New System.Windows.Forms.Panel()
        Me.PnlBorder.SuspendLayout()
        Me.SuspendLayout()
        ' The MDI's search looks for the text boxes and the grid inside a panel: the product name
        ' comes before the grid, so that it is locked while a product's barcodes are loaded.
        Me.PnlBorder.Controls.Add(Me.BtnSave)
        Me.PnlBorder.Controls.Add(Me.TxtProdName)
        Me.PnlBorder.Controls.Add(Me.GridData)
        Me.PnlBorder.Controls.Add(Me.BtnAdd)
        Me.PnlBorder.Controls.Add(Me.BtnClear)
        Me.PnlBorder.Controls.Add(Me.BtnEditBatch)
        Me.PnlBorder.Controls.Add(Me.LLBImpCSV)
        Me.PnlBorder.Controls.Add(Me.LLBExpCSV)
        Me.PnlBorder.Controls.Add(Me.ChkUploadBatch)
        Me.PnlBorder.Controls.Add(Me.ChkUploadProduct)
        '
        'BtnSave
        '
        Me.BtnSave.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave.Location = New System.Drawing.Point(8, 585)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(75, 24)
        Me.BtnSave.TabIndex = 20000
        Me.BtnSave.Text = "&Save "
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'GridData
        '
        Me.GridData.BackColorBkg = System.Drawing.Color.White
        Me.GridData.CheckedImage = CType(resources.GetObject("GridData.CheckedImage"), System.Drawing.Bitmap)
        Me.GridData.Cols = 1
        Me.GridData.DefaultFont = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridData.DefaultRowHeight = CType(20, Short)
        Me.GridData.DisplayRowNumber = True
        Me.GridData.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridData.Location = New System.Drawing.Point(2, 70)
        Me.GridData.Name = "GridData"
        Me.GridData.Rows = 1
        Me.GridData.Size = New System.Drawing.Size(1012, 505)
        Me.GridData.TabIndex = 20001
        Me.GridData.UncheckedImage = CType(resources.GetObject("GridData.UncheckedImage"), System.Drawing.Bitmap)
        '
        'BtnAdd
        '
        Me.BtnAdd.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAdd.Location = New System.Drawing.Point(420, 11)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(75, 24)
        Me.BtnAdd.TabIndex = 20002
        Me.BtnAdd.Text = "&Add"
        Me.BtnAdd.UseVisualStyleBackColor = True
        '
        'TxtProdName
        '
        Me.TxtProdName.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtProdName.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtProdName.EnterColor = System.Drawing.Color.Empty
        Me.TxtProdName.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtProdName.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtProdName.LeaveColor = System.Drawing.Color.Empty
        Me.TxtProdName.Location = New System.Drawing.Point(10, 12)
        Me.TxtProdName.MaxLength = 100
        Me.TxtProdName.MyText = Nothing
        Me.TxtProdName.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtProdName.Name = "TxtProdName"
        Me.TxtProdName.SecurityCode = Nothing
        Me.TxtProdName.Size = New System.Drawing.Size(400, 22)
        Me.TxtProdName.Tag = "ProductName"
        Me.TxtProdName.TabIndex = 20003
        '
        'BtnClear
        '
        Me.BtnClear.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClear.Location = New System.Drawing.Point(497, 11)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(75, 24)
        Me.BtnClear.TabIndex = 20004
        Me.BtnClear.Text = "C&lear"
        Me.BtnClear.UseVisualStyleBackColor = True
        '
        'BtnEditBatch
        '
        Me.BtnEditBatch.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnEditBatch.Location = New System.Drawing.Point(574, 11)
        Me.BtnEditBatch.Name = "BtnEditBatch"
        Me.BtnEditBatch.Size = New System.Drawing.Size(95, 24)
        Me.BtnEditBatch.TabIndex = 20005
        Me.BtnEditBatch.Text = "&Edit Batch"
        Me.BtnEditBatch.UseVisualStyleBackColor = True
        '
        'LLBImpCSV
        '
        Me.LLBImpCSV.AutoSize = True
        Me.LLBImpCSV.Enabled = False
        Me.LLBImpCSV.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLBImpCSV.Location = New System.Drawing.Point(270, 46)
        Me.LLBImpCSV.Name = "LLBImpCSV"
        Me.LLBImpCSV.Size = New System.Drawing.Size(60, 12)
        Me.LLBImpCSV.TabIndex = 20006
        Me.LLBImpCSV.Text = "Import CSV"
        '
        'LLBExpCSV
        '
        Me.LLBExpCSV.AutoSize = True
        Me.LLBExpCSV.Enabled = False
        Me.LLBExpCSV.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLBExpCSV.Location = New System.Drawing.Point(360, 46)
        Me.LLBExpCSV.Name = "LLBExpCSV"
        Me.LLBExpCSV.Size = New System.Drawing.Size(60, 12)
        Me.LLBExpCSV.TabIndex = 20007
        Me.LLBExpCSV.Text = "Export CSV"
        '
        'ChkUploadBatch
        '
        Me.ChkUploadBatch.AutoSize = True
        Me.ChkUploadBatch.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkUploadBatch.Location = New System.Drawing.Point(140, 44)
        Me.ChkUploadBatch.Name = "ChkUploadBatch"
        Me.ChkUploadBatch.Size = New System.Drawing.Size(90, 17)
        Me.ChkUploadBatch.TabIndex = 20008
        Me.ChkUploadBatch.Text = "Upload Batch"
        Me.ChkUploadBatch.UseVisualStyleBackColor = True
        '
        'ChkUploadProduct
        '
        Me.ChkUploadProduct.AutoSize = True
        Me.ChkUploadProduct.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkUploadProduct.Location = New System.Drawing.Point(10, 44)
        Me.ChkUploadProduct.Name = "ChkUploadProduct"
        Me.ChkUploadProduct.Size = New System.Drawing.Size(90, 17)
        Me.ChkUploadProduct.TabIndex = 20009
        Me.ChkUploadProduct.Text = "Upload Product"
        Me.ChkUploadProduct.UseVisualStyleBackColor = True
        '
        'PnlBorder
        '
        Me.PnlBorder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlBorder.Name = "PnlBorder"
        Me.PnlBorder.TabIndex = 0
        '
        'FrmBarcodeMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1018, 619)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "FrmBarcodeMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Barcode Registration"
        Me.Controls.Add(Me.PnlBorder)
        Me.PnlBorder.ResumeLayout(False)
        Me.PnlBorder.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

End Class
