<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BackEnd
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BackEnd))
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.BanIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ThoiDiemGoiDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AnhDataGridViewImageColumn = New System.Windows.Forms.DataGridViewImageColumn()
        Me.TenMonDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDGoiMonDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ViewGoiMonBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DalleVik_Ban_ĐầuDataSet = New WindowsApplication1.DalleVik_Ban_ĐầuDataSet()
        Me.ViewGoiMonTableAdapter = New WindowsApplication1.DalleVik_Ban_ĐầuDataSetTableAdapters.ViewGoiMonTableAdapter()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.BanIDDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TenMonDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AnhDataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.ThoiDiemPhucVuDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DonGiaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BackBillViewBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DalleVik_Ban_ĐầuDataSet3 = New WindowsApplication1.DalleVik_Ban_ĐầuDataSet3()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.DataGridView3 = New System.Windows.Forms.DataGridView()
        Me.GoiTTIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ThoiDiemDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TrangThaiDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GoiTTBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DalleVik_Ban_ĐầuDataSet2 = New WindowsApplication1.DalleVik_Ban_ĐầuDataSet2()
        Me.GoiTTTableAdapter = New WindowsApplication1.DalleVik_Ban_ĐầuDataSet2TableAdapters.GoiTTTableAdapter()
        Me.BackBillViewTableAdapter = New WindowsApplication1.DalleVik_Ban_ĐầuDataSet3TableAdapters.BackBillViewTableAdapter()
        Me.DataGridView4 = New System.Windows.Forms.DataGridView()
        Me.HoaDonIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BanIDDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TongTienDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ThoiDiemDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ViewDoanhSoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DalleVik_Ban_ĐầuDataSet4 = New WindowsApplication1.DalleVik_Ban_ĐầuDataSet4()
        Me.ViewDoanhSoTableAdapter = New WindowsApplication1.DalleVik_Ban_ĐầuDataSet4TableAdapters.ViewDoanhSoTableAdapter()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.AxWindowsMediaPlayer1 = New AxWMPLib.AxWindowsMediaPlayer()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ViewGoiMonBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DalleVik_Ban_ĐầuDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BackBillViewBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DalleVik_Ban_ĐầuDataSet3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoiTTBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DalleVik_Ban_ĐầuDataSet2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ViewDoanhSoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DalleVik_Ban_ĐầuDataSet4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BanIDDataGridViewTextBoxColumn, Me.ThoiDiemGoiDataGridViewTextBoxColumn, Me.AnhDataGridViewImageColumn, Me.TenMonDataGridViewTextBoxColumn, Me.IDGoiMonDataGridViewTextBoxColumn})
        Me.DataGridView1.DataSource = Me.ViewGoiMonBindingSource
        Me.DataGridView1.Location = New System.Drawing.Point(1, 0)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowTemplate.Height = 70
        Me.DataGridView1.Size = New System.Drawing.Size(562, 248)
        Me.DataGridView1.TabIndex = 0
        '
        'BanIDDataGridViewTextBoxColumn
        '
        Me.BanIDDataGridViewTextBoxColumn.DataPropertyName = "BanID"
        Me.BanIDDataGridViewTextBoxColumn.HeaderText = "BanID"
        Me.BanIDDataGridViewTextBoxColumn.Name = "BanIDDataGridViewTextBoxColumn"
        Me.BanIDDataGridViewTextBoxColumn.ReadOnly = True
        '
        'ThoiDiemGoiDataGridViewTextBoxColumn
        '
        Me.ThoiDiemGoiDataGridViewTextBoxColumn.DataPropertyName = "ThoiDiemGoi"
        Me.ThoiDiemGoiDataGridViewTextBoxColumn.HeaderText = "ThoiDiemGoi"
        Me.ThoiDiemGoiDataGridViewTextBoxColumn.Name = "ThoiDiemGoiDataGridViewTextBoxColumn"
        Me.ThoiDiemGoiDataGridViewTextBoxColumn.ReadOnly = True
        '
        'AnhDataGridViewImageColumn
        '
        Me.AnhDataGridViewImageColumn.DataPropertyName = "Anh"
        Me.AnhDataGridViewImageColumn.HeaderText = "Anh"
        Me.AnhDataGridViewImageColumn.Name = "AnhDataGridViewImageColumn"
        Me.AnhDataGridViewImageColumn.ReadOnly = True
        '
        'TenMonDataGridViewTextBoxColumn
        '
        Me.TenMonDataGridViewTextBoxColumn.DataPropertyName = "TenMon"
        Me.TenMonDataGridViewTextBoxColumn.HeaderText = "TenMon"
        Me.TenMonDataGridViewTextBoxColumn.Name = "TenMonDataGridViewTextBoxColumn"
        Me.TenMonDataGridViewTextBoxColumn.ReadOnly = True
        '
        'IDGoiMonDataGridViewTextBoxColumn
        '
        Me.IDGoiMonDataGridViewTextBoxColumn.DataPropertyName = "IDGoiMon"
        Me.IDGoiMonDataGridViewTextBoxColumn.HeaderText = "IDGoiMon"
        Me.IDGoiMonDataGridViewTextBoxColumn.Name = "IDGoiMonDataGridViewTextBoxColumn"
        Me.IDGoiMonDataGridViewTextBoxColumn.ReadOnly = True
        '
        'ViewGoiMonBindingSource
        '
        Me.ViewGoiMonBindingSource.DataMember = "ViewGoiMon"
        Me.ViewGoiMonBindingSource.DataSource = Me.DalleVik_Ban_ĐầuDataSet
        '
        'DalleVik_Ban_ĐầuDataSet
        '
        Me.DalleVik_Ban_ĐầuDataSet.DataSetName = "DalleVik_Ban_ĐầuDataSet"
        Me.DalleVik_Ban_ĐầuDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ViewGoiMonTableAdapter
        '
        Me.ViewGoiMonTableAdapter.ClearBeforeFill = True
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.AutoGenerateColumns = False
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BanIDDataGridViewTextBoxColumn1, Me.TenMonDataGridViewTextBoxColumn1, Me.AnhDataGridViewImageColumn1, Me.ThoiDiemPhucVuDataGridViewTextBoxColumn, Me.DonGiaDataGridViewTextBoxColumn})
        Me.DataGridView2.DataSource = Me.BackBillViewBindingSource
        Me.DataGridView2.Location = New System.Drawing.Point(1, 277)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        Me.DataGridView2.RowTemplate.Height = 70
        Me.DataGridView2.Size = New System.Drawing.Size(562, 248)
        Me.DataGridView2.TabIndex = 1
        '
        'BanIDDataGridViewTextBoxColumn1
        '
        Me.BanIDDataGridViewTextBoxColumn1.DataPropertyName = "BanID"
        Me.BanIDDataGridViewTextBoxColumn1.HeaderText = "BanID"
        Me.BanIDDataGridViewTextBoxColumn1.Name = "BanIDDataGridViewTextBoxColumn1"
        Me.BanIDDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'TenMonDataGridViewTextBoxColumn1
        '
        Me.TenMonDataGridViewTextBoxColumn1.DataPropertyName = "TenMon"
        Me.TenMonDataGridViewTextBoxColumn1.HeaderText = "TenMon"
        Me.TenMonDataGridViewTextBoxColumn1.Name = "TenMonDataGridViewTextBoxColumn1"
        Me.TenMonDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'AnhDataGridViewImageColumn1
        '
        Me.AnhDataGridViewImageColumn1.DataPropertyName = "Anh"
        Me.AnhDataGridViewImageColumn1.HeaderText = "Anh"
        Me.AnhDataGridViewImageColumn1.Name = "AnhDataGridViewImageColumn1"
        Me.AnhDataGridViewImageColumn1.ReadOnly = True
        '
        'ThoiDiemPhucVuDataGridViewTextBoxColumn
        '
        Me.ThoiDiemPhucVuDataGridViewTextBoxColumn.DataPropertyName = "ThoiDiemPhucVu"
        Me.ThoiDiemPhucVuDataGridViewTextBoxColumn.HeaderText = "ThoiDiemPhucVu"
        Me.ThoiDiemPhucVuDataGridViewTextBoxColumn.Name = "ThoiDiemPhucVuDataGridViewTextBoxColumn"
        Me.ThoiDiemPhucVuDataGridViewTextBoxColumn.ReadOnly = True
        '
        'DonGiaDataGridViewTextBoxColumn
        '
        Me.DonGiaDataGridViewTextBoxColumn.DataPropertyName = "DonGia"
        Me.DonGiaDataGridViewTextBoxColumn.HeaderText = "DonGia"
        Me.DonGiaDataGridViewTextBoxColumn.Name = "DonGiaDataGridViewTextBoxColumn"
        Me.DonGiaDataGridViewTextBoxColumn.ReadOnly = True
        '
        'BackBillViewBindingSource
        '
        Me.BackBillViewBindingSource.DataMember = "BackBillView"
        Me.BackBillViewBindingSource.DataSource = Me.DalleVik_Ban_ĐầuDataSet3
        '
        'DalleVik_Ban_ĐầuDataSet3
        '
        Me.DalleVik_Ban_ĐầuDataSet3.DataSetName = "DalleVik_Ban_ĐầuDataSet3"
        Me.DalleVik_Ban_ĐầuDataSet3.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 5000
        '
        'DataGridView3
        '
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AllowUserToDeleteRows = False
        Me.DataGridView3.AutoGenerateColumns = False
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GoiTTIDDataGridViewTextBoxColumn, Me.ThoiDiemDataGridViewTextBoxColumn, Me.TrangThaiDataGridViewTextBoxColumn})
        Me.DataGridView3.DataSource = Me.GoiTTBindingSource
        Me.DataGridView3.Location = New System.Drawing.Point(588, 0)
        Me.DataGridView3.MultiSelect = False
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.ReadOnly = True
        Me.DataGridView3.Size = New System.Drawing.Size(300, 248)
        Me.DataGridView3.TabIndex = 2
        '
        'GoiTTIDDataGridViewTextBoxColumn
        '
        Me.GoiTTIDDataGridViewTextBoxColumn.DataPropertyName = "GoiTTID"
        Me.GoiTTIDDataGridViewTextBoxColumn.HeaderText = "Bàn ID"
        Me.GoiTTIDDataGridViewTextBoxColumn.Name = "GoiTTIDDataGridViewTextBoxColumn"
        Me.GoiTTIDDataGridViewTextBoxColumn.ReadOnly = True
        Me.GoiTTIDDataGridViewTextBoxColumn.Width = 50
        '
        'ThoiDiemDataGridViewTextBoxColumn
        '
        Me.ThoiDiemDataGridViewTextBoxColumn.DataPropertyName = "ThoiDiem"
        Me.ThoiDiemDataGridViewTextBoxColumn.HeaderText = "ThoiDiem"
        Me.ThoiDiemDataGridViewTextBoxColumn.Name = "ThoiDiemDataGridViewTextBoxColumn"
        Me.ThoiDiemDataGridViewTextBoxColumn.ReadOnly = True
        '
        'TrangThaiDataGridViewTextBoxColumn
        '
        Me.TrangThaiDataGridViewTextBoxColumn.DataPropertyName = "TrangThai"
        Me.TrangThaiDataGridViewTextBoxColumn.HeaderText = "TrangThai"
        Me.TrangThaiDataGridViewTextBoxColumn.Name = "TrangThaiDataGridViewTextBoxColumn"
        Me.TrangThaiDataGridViewTextBoxColumn.ReadOnly = True
        '
        'GoiTTBindingSource
        '
        Me.GoiTTBindingSource.DataMember = "GoiTT"
        Me.GoiTTBindingSource.DataSource = Me.DalleVik_Ban_ĐầuDataSet2
        '
        'DalleVik_Ban_ĐầuDataSet2
        '
        Me.DalleVik_Ban_ĐầuDataSet2.DataSetName = "DalleVik_Ban_ĐầuDataSet2"
        Me.DalleVik_Ban_ĐầuDataSet2.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GoiTTTableAdapter
        '
        Me.GoiTTTableAdapter.ClearBeforeFill = True
        '
        'BackBillViewTableAdapter
        '
        Me.BackBillViewTableAdapter.ClearBeforeFill = True
        '
        'DataGridView4
        '
        Me.DataGridView4.AllowUserToAddRows = False
        Me.DataGridView4.AllowUserToDeleteRows = False
        Me.DataGridView4.AutoGenerateColumns = False
        Me.DataGridView4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView4.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.HoaDonIDDataGridViewTextBoxColumn, Me.BanIDDataGridViewTextBoxColumn2, Me.TongTienDataGridViewTextBoxColumn, Me.ThoiDiemDataGridViewTextBoxColumn1})
        Me.DataGridView4.DataSource = Me.ViewDoanhSoBindingSource
        Me.DataGridView4.Location = New System.Drawing.Point(588, 277)
        Me.DataGridView4.Name = "DataGridView4"
        Me.DataGridView4.ReadOnly = True
        Me.DataGridView4.Size = New System.Drawing.Size(300, 248)
        Me.DataGridView4.TabIndex = 3
        '
        'HoaDonIDDataGridViewTextBoxColumn
        '
        Me.HoaDonIDDataGridViewTextBoxColumn.DataPropertyName = "HoaDonID"
        Me.HoaDonIDDataGridViewTextBoxColumn.HeaderText = "HoaDonID"
        Me.HoaDonIDDataGridViewTextBoxColumn.Name = "HoaDonIDDataGridViewTextBoxColumn"
        Me.HoaDonIDDataGridViewTextBoxColumn.ReadOnly = True
        '
        'BanIDDataGridViewTextBoxColumn2
        '
        Me.BanIDDataGridViewTextBoxColumn2.DataPropertyName = "BanID"
        Me.BanIDDataGridViewTextBoxColumn2.HeaderText = "BanID"
        Me.BanIDDataGridViewTextBoxColumn2.Name = "BanIDDataGridViewTextBoxColumn2"
        Me.BanIDDataGridViewTextBoxColumn2.ReadOnly = True
        '
        'TongTienDataGridViewTextBoxColumn
        '
        Me.TongTienDataGridViewTextBoxColumn.DataPropertyName = "TongTien"
        Me.TongTienDataGridViewTextBoxColumn.HeaderText = "TongTien"
        Me.TongTienDataGridViewTextBoxColumn.Name = "TongTienDataGridViewTextBoxColumn"
        Me.TongTienDataGridViewTextBoxColumn.ReadOnly = True
        '
        'ThoiDiemDataGridViewTextBoxColumn1
        '
        Me.ThoiDiemDataGridViewTextBoxColumn1.DataPropertyName = "ThoiDiem"
        Me.ThoiDiemDataGridViewTextBoxColumn1.HeaderText = "ThoiDiem"
        Me.ThoiDiemDataGridViewTextBoxColumn1.Name = "ThoiDiemDataGridViewTextBoxColumn1"
        Me.ThoiDiemDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'ViewDoanhSoBindingSource
        '
        Me.ViewDoanhSoBindingSource.DataMember = "ViewDoanhSo"
        Me.ViewDoanhSoBindingSource.DataSource = Me.DalleVik_Ban_ĐầuDataSet4
        '
        'DalleVik_Ban_ĐầuDataSet4
        '
        Me.DalleVik_Ban_ĐầuDataSet4.DataSetName = "DalleVik_Ban_ĐầuDataSet4"
        Me.DalleVik_Ban_ĐầuDataSet4.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ViewDoanhSoTableAdapter
        '
        Me.ViewDoanhSoTableAdapter.ClearBeforeFill = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(710, 531)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Quản lý"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'AxWindowsMediaPlayer1
        '
        Me.AxWindowsMediaPlayer1.Enabled = True
        Me.AxWindowsMediaPlayer1.Location = New System.Drawing.Point(48, 255)
        Me.AxWindowsMediaPlayer1.Name = "AxWindowsMediaPlayer1"
        Me.AxWindowsMediaPlayer1.OcxState = CType(resources.GetObject("AxWindowsMediaPlayer1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWindowsMediaPlayer1.Size = New System.Drawing.Size(75, 23)
        Me.AxWindowsMediaPlayer1.TabIndex = 5
        Me.AxWindowsMediaPlayer1.Visible = False
        '
        'BackEnd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(891, 555)
        Me.Controls.Add(Me.AxWindowsMediaPlayer1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.DataGridView4)
        Me.Controls.Add(Me.DataGridView3)
        Me.Controls.Add(Me.DataGridView2)
        Me.Controls.Add(Me.DataGridView1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "BackEnd"
        Me.Text = "BackEnd"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ViewGoiMonBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DalleVik_Ban_ĐầuDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BackBillViewBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DalleVik_Ban_ĐầuDataSet3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoiTTBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DalleVik_Ban_ĐầuDataSet2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ViewDoanhSoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DalleVik_Ban_ĐầuDataSet4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DalleVik_Ban_ĐầuDataSet As WindowsApplication1.DalleVik_Ban_ĐầuDataSet
    Friend WithEvents ViewGoiMonBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ViewGoiMonTableAdapter As WindowsApplication1.DalleVik_Ban_ĐầuDataSetTableAdapters.ViewGoiMonTableAdapter
    Friend WithEvents BanIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ThoiDiemGoiDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AnhDataGridViewImageColumn As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents TenMonDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDGoiMonDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents DalleVik_Ban_ĐầuDataSet2 As WindowsApplication1.DalleVik_Ban_ĐầuDataSet2
    Friend WithEvents GoiTTBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents GoiTTTableAdapter As WindowsApplication1.DalleVik_Ban_ĐầuDataSet2TableAdapters.GoiTTTableAdapter
    Friend WithEvents GoiTTIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ThoiDiemDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TrangThaiDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DalleVik_Ban_ĐầuDataSet3 As WindowsApplication1.DalleVik_Ban_ĐầuDataSet3
    Friend WithEvents BackBillViewBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents BackBillViewTableAdapter As WindowsApplication1.DalleVik_Ban_ĐầuDataSet3TableAdapters.BackBillViewTableAdapter
    Friend WithEvents BanIDDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TenMonDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AnhDataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents ThoiDiemPhucVuDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DonGiaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView4 As System.Windows.Forms.DataGridView
    Friend WithEvents DalleVik_Ban_ĐầuDataSet4 As WindowsApplication1.DalleVik_Ban_ĐầuDataSet4
    Friend WithEvents ViewDoanhSoBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ViewDoanhSoTableAdapter As WindowsApplication1.DalleVik_Ban_ĐầuDataSet4TableAdapters.ViewDoanhSoTableAdapter
    Friend WithEvents HoaDonIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BanIDDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TongTienDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ThoiDiemDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents AxWindowsMediaPlayer1 As AxWMPLib.AxWindowsMediaPlayer
End Class
