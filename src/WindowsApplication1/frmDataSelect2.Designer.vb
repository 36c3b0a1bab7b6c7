<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDataSelect2
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDataSelect2))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.IconImage = New System.Windows.Forms.ImageList(Me.components)
        Me.tvFolders = New System.Windows.Forms.TreeView()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.lvFolder = New System.Windows.Forms.ListView()
        Me.Names = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Sizes = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.txtFilePath = New System.Windows.Forms.TextBox()
        Me.lblFilePath = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 508)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(556, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'IconImage
        '
        Me.IconImage.ImageStream = CType(resources.GetObject("IconImage.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconImage.TransparentColor = System.Drawing.Color.Transparent
        Me.IconImage.Images.SetKeyName(0, "CLSDFOLD.ICO")
        Me.IconImage.Images.SetKeyName(1, "OPENFOLD.ICO")
        Me.IconImage.Images.SetKeyName(2, "FileExcel.ICO")
        Me.IconImage.Images.SetKeyName(3, "FileExcel07.ICO")
        Me.IconImage.Images.SetKeyName(4, "FileCSV.ico")
        Me.IconImage.Images.SetKeyName(5, "FileOther.ICO")
        Me.IconImage.Images.SetKeyName(6, "Sheet.ICO")
        '
        'tvFolders
        '
        Me.tvFolders.ImageIndex = 0
        Me.tvFolders.ImageList = Me.IconImage
        Me.tvFolders.Location = New System.Drawing.Point(8, 8)
        Me.tvFolders.Name = "tvFolders"
        Me.tvFolders.SelectedImageIndex = 0
        Me.tvFolders.Size = New System.Drawing.Size(246, 394)
        Me.tvFolders.TabIndex = 1
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(428, 461)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(85, 33)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOK.Location = New System.Drawing.Point(307, 461)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(85, 33)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lvFolder
        '
        Me.lvFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvFolder.AutoArrange = False
        Me.lvFolder.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Names, Me.Sizes})
        Me.lvFolder.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lvFolder.Location = New System.Drawing.Point(260, 8)
        Me.lvFolder.Name = "lvFolder"
        Me.lvFolder.Size = New System.Drawing.Size(288, 394)
        Me.lvFolder.SmallImageList = Me.IconImage
        Me.lvFolder.TabIndex = 8
        Me.lvFolder.UseCompatibleStateImageBehavior = False
        Me.lvFolder.View = System.Windows.Forms.View.Details
        '
        'Names
        '
        Me.Names.Text = "Names"
        Me.Names.Width = 200
        '
        'Sizes
        '
        Me.Sizes.Text = "Sizes"
        Me.Sizes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFilePath
        '
        Me.txtFilePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFilePath.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFilePath.Location = New System.Drawing.Point(12, 435)
        Me.txtFilePath.Name = "txtFilePath"
        Me.txtFilePath.Size = New System.Drawing.Size(532, 20)
        Me.txtFilePath.TabIndex = 10
        '
        'lblFilePath
        '
        Me.lblFilePath.AutoSize = True
        Me.lblFilePath.Location = New System.Drawing.Point(12, 420)
        Me.lblFilePath.Name = "lblFilePath"
        Me.lblFilePath.Size = New System.Drawing.Size(71, 12)
        Me.lblFilePath.TabIndex = 11
        Me.lblFilePath.Text = "OutputFolder"
        '
        'frmDataSelect2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(556, 530)
        Me.Controls.Add(Me.lblFilePath)
        Me.Controls.Add(Me.txtFilePath)
        Me.Controls.Add(Me.lvFolder)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.tvFolders)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Name = "frmDataSelect2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select Folder"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents IconImage As System.Windows.Forms.ImageList
    Friend WithEvents tvFolders As System.Windows.Forms.TreeView
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lvFolder As System.Windows.Forms.ListView
    Friend WithEvents Names As System.Windows.Forms.ColumnHeader
    Friend WithEvents Sizes As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents lblFilePath As System.Windows.Forms.Label
End Class
