<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FilterSet
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Filters1 = New EvreDor.Filters
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.ExeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FlagColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        CType(Me.Filters1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Filters1
        '
        Me.Filters1.DataSetName = "Filters"
        '
        'DataGridView1
        '
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ExeColumn, Me.FlagColumn})
        Me.DataGridView1.Location = New System.Drawing.Point(8, 40)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersWidth = 24
        Me.DataGridView1.Size = New System.Drawing.Size(264, 200)
        Me.DataGridView1.TabIndex = 1
        '
        'ExeColumn
        '
        Me.ExeColumn.DataPropertyName = "Exe"
        Me.ExeColumn.HeaderText = "拡張子"
        Me.ExeColumn.Name = "ExeColumn"
        Me.ExeColumn.Width = 140
        '
        'FlagColumn
        '
        Me.FlagColumn.DataPropertyName = "Flag"
        Me.FlagColumn.HeaderText = "取り込む"
        Me.FlagColumn.Name = "FlagColumn"
        Me.FlagColumn.Width = 80
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(264, 28)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "拡張子は「.」なしで入力して下さい。一覧に無い拡張子は取り込みません（一覧が空ならすべて取込）。"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(104, 248)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 21)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "OK"
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(192, 248)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 21)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "キャンセル"
        '
        'FilterSet
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(280, 277)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DataGridView1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FilterSet"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "取込フィルタ設定"
        CType(Me.Filters1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Filters1 As EvreDor.Filters
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ExeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FlagColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button

End Class
