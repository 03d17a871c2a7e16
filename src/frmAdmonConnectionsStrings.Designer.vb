<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdmonConnectionsStrings
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.edUserName = New System.Windows.Forms.TextBox()
        Me.edPassword = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.btnOpen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.dsConnectionsStrings = New System.Data.DataSet()
        Me.dtConnectionsStrings = New System.Data.DataTable()
        Me.dcServer = New System.Data.DataColumn()
        Me.dcModule = New System.Data.DataColumn()
        Me.dcConnectionString = New System.Data.DataColumn()
        Me.dgvConnectionsStrings = New System.Windows.Forms.DataGridView()
        Me.ServerDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ModuleDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ConnectionStringDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip.SuspendLayout()
        CType(Me.dsConnectionsStrings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtConnectionsStrings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvConnectionsStrings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Usuario:"
        '
        'edUserName
        '
        Me.edUserName.Location = New System.Drawing.Point(12, 56)
        Me.edUserName.Name = "edUserName"
        Me.edUserName.Size = New System.Drawing.Size(100, 20)
        Me.edUserName.TabIndex = 1
        '
        'edPassword
        '
        Me.edPassword.Location = New System.Drawing.Point(116, 56)
        Me.edPassword.Name = "edPassword"
        Me.edPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.edPassword.Size = New System.Drawing.Size(100, 20)
        Me.edPassword.TabIndex = 3
        Me.edPassword.UseSystemPasswordChar = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(113, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Clave:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Cadenas de Conexión:"
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnOpen, Me.ToolStripSeparator1, Me.btnSave, Me.ToolStripSeparator2, Me.btnClose})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(667, 36)
        Me.ToolStrip.TabIndex = 8
        Me.ToolStrip.Text = "ToolStrip1"
        '
        'btnOpen
        '
        Me.btnOpen.Image = My.Resources.Resources.Buscar
        Me.btnOpen.ImageTransparentColor = System.Drawing.Color.Olive
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(71, 33)
        Me.btnOpen.Text = "Leer Archivo"
        Me.btnOpen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 36)
        '
        'btnSave
        '
        Me.btnSave.Image = My.Resources.Resources.Guardar
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Olive
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(50, 33)
        Me.btnSave.Text = "Guardar"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 36)
        '
        'btnClose
        '
        Me.btnClose.Image = My.Resources.Resources.Cancelar
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Olive
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(42, 33)
        Me.btnClose.Text = "Cerrar"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'dsConnectionsStrings
        '
        Me.dsConnectionsStrings.DataSetName = "NewDataSet"
        Me.dsConnectionsStrings.Tables.AddRange(New System.Data.DataTable() {Me.dtConnectionsStrings})
        '
        'dtConnectionsStrings
        '
        Me.dtConnectionsStrings.Columns.AddRange(New System.Data.DataColumn() {Me.dcServer, Me.dcModule, Me.dcConnectionString})
        Me.dtConnectionsStrings.TableName = "ConnectionsStrings"
        '
        'dcServer
        '
        Me.dcServer.Caption = "Servidor"
        Me.dcServer.ColumnName = "Server"
        Me.dcServer.MaxLength = 50
        '
        'dcModule
        '
        Me.dcModule.Caption = "Modulo"
        Me.dcModule.ColumnName = "Module"
        Me.dcModule.MaxLength = 50
        '
        'dcConnectionString
        '
        Me.dcConnectionString.Caption = "Cadena de Conexión"
        Me.dcConnectionString.ColumnName = "ConnectionString"
        Me.dcConnectionString.MaxLength = 1024
        '
        'dgvConnectionsStrings
        '
        Me.dgvConnectionsStrings.AllowUserToDeleteRows = False
        Me.dgvConnectionsStrings.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgvConnectionsStrings.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvConnectionsStrings.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvConnectionsStrings.AutoGenerateColumns = False
        Me.dgvConnectionsStrings.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgvConnectionsStrings.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvConnectionsStrings.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvConnectionsStrings.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvConnectionsStrings.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ServerDataGridViewTextBoxColumn, Me.ModuleDataGridViewTextBoxColumn, Me.ConnectionStringDataGridViewTextBoxColumn})
        Me.dgvConnectionsStrings.DataMember = "ConnectionsStrings"
        Me.dgvConnectionsStrings.DataSource = Me.dsConnectionsStrings
        Me.dgvConnectionsStrings.Location = New System.Drawing.Point(12, 95)
        Me.dgvConnectionsStrings.Name = "dgvConnectionsStrings"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvConnectionsStrings.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvConnectionsStrings.RowTemplate.Height = 18
        Me.dgvConnectionsStrings.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvConnectionsStrings.ShowEditingIcon = False
        Me.dgvConnectionsStrings.Size = New System.Drawing.Size(643, 211)
        Me.dgvConnectionsStrings.TabIndex = 9
        '
        'ServerDataGridViewTextBoxColumn
        '
        Me.ServerDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.ServerDataGridViewTextBoxColumn.DataPropertyName = "Server"
        Me.ServerDataGridViewTextBoxColumn.HeaderText = "Servidor"
        Me.ServerDataGridViewTextBoxColumn.MaxInputLength = 50
        Me.ServerDataGridViewTextBoxColumn.Name = "ServerDataGridViewTextBoxColumn"
        Me.ServerDataGridViewTextBoxColumn.Width = 71
        '
        'ModuleDataGridViewTextBoxColumn
        '
        Me.ModuleDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.ModuleDataGridViewTextBoxColumn.DataPropertyName = "Module"
        Me.ModuleDataGridViewTextBoxColumn.HeaderText = "Modulo"
        Me.ModuleDataGridViewTextBoxColumn.MaxInputLength = 50
        Me.ModuleDataGridViewTextBoxColumn.Name = "ModuleDataGridViewTextBoxColumn"
        Me.ModuleDataGridViewTextBoxColumn.Width = 67
        '
        'ConnectionStringDataGridViewTextBoxColumn
        '
        Me.ConnectionStringDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.ConnectionStringDataGridViewTextBoxColumn.DataPropertyName = "ConnectionString"
        Me.ConnectionStringDataGridViewTextBoxColumn.HeaderText = "Cadena de Conexión"
        Me.ConnectionStringDataGridViewTextBoxColumn.MaxInputLength = 1024
        Me.ConnectionStringDataGridViewTextBoxColumn.Name = "ConnectionStringDataGridViewTextBoxColumn"
        Me.ConnectionStringDataGridViewTextBoxColumn.Width = 131
        '
        'frmAdmonConnectionsStrings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(667, 318)
        Me.Controls.Add(Me.dgvConnectionsStrings)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.edPassword)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.edUserName)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmAdmonConnectionsStrings"
        Me.Text = "Administrar Cadenas de Conexión"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.dsConnectionsStrings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtConnectionsStrings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvConnectionsStrings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents edUserName As System.Windows.Forms.TextBox
    Friend WithEvents edPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents dsConnectionsStrings As System.Data.DataSet
    Friend WithEvents dgvConnectionsStrings As System.Windows.Forms.DataGridView
    Friend WithEvents dtConnectionsStrings As System.Data.DataTable
    Friend WithEvents dcServer As System.Data.DataColumn
    Friend WithEvents dcModule As System.Data.DataColumn
    Friend WithEvents dcConnectionString As System.Data.DataColumn
    Friend WithEvents ServerDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModuleDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ConnectionStringDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
