<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_InvSerial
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_InvSerial))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GV_Serial = New System.Windows.Forms.DataGridView()
        Me.SerialTran = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Col_Barcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SerialNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Btn_Save = New System.Windows.Forms.Button()
        Me.lbl_SN = New System.Windows.Forms.Label()
        Me.txtSerial = New System.Windows.Forms.TextBox()
        Me.txtBarcod = New System.Windows.Forms.TextBox()
        Me.lbl_ItemCode = New System.Windows.Forms.Label()
        Me.dsInformastionserial = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.SerialNumberID = New System.Data.DataColumn()
        Me.ProdactID = New System.Data.DataColumn()
        Me.Tran = New System.Data.DataColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        CType(Me.GV_Serial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsInformastionserial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GV_Serial
        '
        resources.ApplyResources(Me.GV_Serial, "GV_Serial")
        Me.GV_Serial.AllowUserToAddRows = False
        Me.GV_Serial.AllowUserToDeleteRows = False
        Me.GV_Serial.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.GV_Serial.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GV_Serial.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SerialTran, Me.Col_Barcode, Me.Col_SerialNo})
        Me.GV_Serial.Name = "GV_Serial"
        '
        'SerialTran
        '
        Me.SerialTran.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SerialTran.FalseValue = "False"
        Me.SerialTran.FillWeight = 1.0!
        resources.ApplyResources(Me.SerialTran, "SerialTran")
        Me.SerialTran.Name = "SerialTran"
        Me.SerialTran.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.SerialTran.ToolTipText = My.Resources.UkrainianResources.String1
        Me.SerialTran.TrueValue = "True"
        '
        'Col_Barcode
        '
        resources.ApplyResources(Me.Col_Barcode, "Col_Barcode")
        Me.Col_Barcode.Name = "Col_Barcode"
        Me.Col_Barcode.ToolTipText = My.Resources.UkrainianResources.String1
        '
        'Col_SerialNo
        '
        DataGridViewCellStyle1.NullValue = Nothing
        DataGridViewCellStyle1.Padding = New System.Windows.Forms.Padding(1)
        Me.Col_SerialNo.DefaultCellStyle = DataGridViewCellStyle1
        resources.ApplyResources(Me.Col_SerialNo, "Col_SerialNo")
        Me.Col_SerialNo.Name = "Col_SerialNo"
        Me.Col_SerialNo.ToolTipText = My.Resources.UkrainianResources.String1
        '
        'Btn_Save
        '
        resources.ApplyResources(Me.Btn_Save, "Btn_Save")
        Me.Btn_Save.ImageKey = My.Resources.UkrainianResources.String1
        Me.Btn_Save.Name = "Btn_Save"
        Me.Btn_Save.UseVisualStyleBackColor = True
        '
        'lbl_SN
        '
        resources.ApplyResources(Me.lbl_SN, "lbl_SN")
        Me.lbl_SN.ImageKey = My.Resources.UkrainianResources.String1
        Me.lbl_SN.Name = "lbl_SN"
        '
        'txtSerial
        '
        resources.ApplyResources(Me.txtSerial, "txtSerial")
        Me.txtSerial.Name = "txtSerial"
        '
        'txtBarcod
        '
        resources.ApplyResources(Me.txtBarcod, "txtBarcod")
        Me.txtBarcod.Name = "txtBarcod"
        '
        'lbl_ItemCode
        '
        resources.ApplyResources(Me.lbl_ItemCode, "lbl_ItemCode")
        Me.lbl_ItemCode.ImageKey = My.Resources.UkrainianResources.String1
        Me.lbl_ItemCode.Name = "lbl_ItemCode"
        '
        'dsInformastionserial
        '
        Me.dsInformastionserial.DataSetName = "NewDataSet"
        Me.dsInformastionserial.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.SerialNumberID, Me.ProdactID, Me.Tran})
        Me.DataTable1.TableName = "Table1"
        '
        'SerialNumberID
        '
        Me.SerialNumberID.ColumnName = "SerialNumberID"
        '
        'ProdactID
        '
        Me.ProdactID.ColumnName = "ProdactID"
        '
        'Tran
        '
        Me.Tran.ColumnName = "Tran"
        Me.Tran.DataType = GetType(Boolean)
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.txtSerial)
        Me.GroupBox1.Controls.Add(Me.txtBarcod)
        Me.GroupBox1.Controls.Add(Me.lbl_SN)
        Me.GroupBox1.Controls.Add(Me.lbl_ItemCode)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Frm_InvSerial
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GV_Serial)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Btn_Save)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_InvSerial"
        CType(Me.GV_Serial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsInformastionserial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GV_Serial As DataGridView
    Friend WithEvents Btn_Save As Button
    Friend WithEvents lbl_SN As Label
    Friend WithEvents txtSerial As TextBox
    Friend WithEvents lbl_ItemCode As Label
    Friend WithEvents dsInformastionserial As DataSet
    Friend WithEvents DataTable1 As DataTable
    Friend WithEvents SerialNumberID As DataColumn
    Friend WithEvents ProdactID As DataColumn
    Friend WithEvents Tran As DataColumn
    Private WithEvents txtBarcod As TextBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents SerialTran As DataGridViewCheckBoxColumn
    Friend WithEvents Col_Barcode As DataGridViewTextBoxColumn
    Friend WithEvents Col_SerialNo As DataGridViewTextBoxColumn
End Class
