<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.Blacksmithing_btn = New System.Windows.Forms.Button()
        Me.Tinkering_btn = New System.Windows.Forms.Button()
        Me.Tailoring_btn = New System.Windows.Forms.Button()
        Me.Farming_btn = New System.Windows.Forms.Button()
        Me.Ranching_btn = New System.Windows.Forms.Button()
        Me.Carpentry_btn = New System.Windows.Forms.Button()
        Me.Fishing_btn = New System.Windows.Forms.Button()
        Me.Buffs_btn = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Cooking_btn = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.tmrScroll = New System.Windows.Forms.Timer(Me.components)
        Me.PicHolder = New System.Windows.Forms.PictureBox()
        Me.Item = New System.Windows.Forms.ColumnHeader()
        Me.Index = New System.Windows.Forms.ColumnHeader()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicHolder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(366, 58)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(76, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Calculate"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(871, 12)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(556, 480)
        Me.DataGridView1.TabIndex = 1
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.SystemColors.Control
        Me.ListBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListBox1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 15
        Me.ListBox1.Location = New System.Drawing.Point(97, 31)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(345, 240)
        Me.ListBox1.TabIndex = 2
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownHeight = 200
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.IntegralHeight = False
        Me.ComboBox1.ItemHeight = 13
        Me.ComboBox1.Location = New System.Drawing.Point(97, 5)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(345, 21)
        Me.ComboBox1.TabIndex = 3
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(188, 149)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label3.Font = New System.Drawing.Font("Cooper Black", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(209, 109)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(221, 52)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Blacksmithing"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.SystemColors.Control
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Item, Me.Index})
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView1.Location = New System.Drawing.Point(3, 58)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(342, 207)
        Me.ListView1.TabIndex = 6
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'Blacksmithing_btn
        '
        Me.Blacksmithing_btn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Blacksmithing_btn.Location = New System.Drawing.Point(3, 3)
        Me.Blacksmithing_btn.Name = "Blacksmithing_btn"
        Me.Blacksmithing_btn.Size = New System.Drawing.Size(85, 23)
        Me.Blacksmithing_btn.TabIndex = 7
        Me.Blacksmithing_btn.Text = "Blacksmithing"
        Me.Blacksmithing_btn.UseVisualStyleBackColor = True
        '
        'Tinkering_btn
        '
        Me.Tinkering_btn.Location = New System.Drawing.Point(3, 32)
        Me.Tinkering_btn.Name = "Tinkering_btn"
        Me.Tinkering_btn.Size = New System.Drawing.Size(85, 23)
        Me.Tinkering_btn.TabIndex = 8
        Me.Tinkering_btn.Text = "Tinkering"
        Me.Tinkering_btn.UseVisualStyleBackColor = True
        '
        'Tailoring_btn
        '
        Me.Tailoring_btn.Location = New System.Drawing.Point(3, 61)
        Me.Tailoring_btn.Name = "Tailoring_btn"
        Me.Tailoring_btn.Size = New System.Drawing.Size(85, 23)
        Me.Tailoring_btn.TabIndex = 9
        Me.Tailoring_btn.Text = "Tailoring"
        Me.Tailoring_btn.UseVisualStyleBackColor = True
        '
        'Farming_btn
        '
        Me.Farming_btn.Location = New System.Drawing.Point(3, 90)
        Me.Farming_btn.Name = "Farming_btn"
        Me.Farming_btn.Size = New System.Drawing.Size(85, 23)
        Me.Farming_btn.TabIndex = 10
        Me.Farming_btn.Text = "Farming"
        Me.Farming_btn.UseVisualStyleBackColor = True
        '
        'Ranching_btn
        '
        Me.Ranching_btn.Location = New System.Drawing.Point(3, 119)
        Me.Ranching_btn.Name = "Ranching_btn"
        Me.Ranching_btn.Size = New System.Drawing.Size(85, 23)
        Me.Ranching_btn.TabIndex = 11
        Me.Ranching_btn.Text = "Ranching"
        Me.Ranching_btn.UseVisualStyleBackColor = True
        '
        'Carpentry_btn
        '
        Me.Carpentry_btn.Location = New System.Drawing.Point(3, 148)
        Me.Carpentry_btn.Name = "Carpentry_btn"
        Me.Carpentry_btn.Size = New System.Drawing.Size(85, 23)
        Me.Carpentry_btn.TabIndex = 12
        Me.Carpentry_btn.Text = "Carpentry"
        Me.Carpentry_btn.UseVisualStyleBackColor = True
        '
        'Fishing_btn
        '
        Me.Fishing_btn.Enabled = False
        Me.Fishing_btn.Location = New System.Drawing.Point(3, 208)
        Me.Fishing_btn.Name = "Fishing_btn"
        Me.Fishing_btn.Size = New System.Drawing.Size(85, 23)
        Me.Fishing_btn.TabIndex = 13
        Me.Fishing_btn.Text = "Fishing"
        Me.Fishing_btn.UseVisualStyleBackColor = True
        '
        'Buffs_btn
        '
        Me.Buffs_btn.Enabled = False
        Me.Buffs_btn.Location = New System.Drawing.Point(3, 237)
        Me.Buffs_btn.Name = "Buffs_btn"
        Me.Buffs_btn.Size = New System.Drawing.Size(85, 23)
        Me.Buffs_btn.TabIndex = 14
        Me.Buffs_btn.Text = "Buffs"
        Me.Buffs_btn.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(364, 280)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 15
        Me.Button2.Text = "Close"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Cooking_btn
        '
        Me.Cooking_btn.Location = New System.Drawing.Point(3, 177)
        Me.Cooking_btn.Name = "Cooking_btn"
        Me.Cooking_btn.Size = New System.Drawing.Size(85, 23)
        Me.Cooking_btn.TabIndex = 16
        Me.Cooking_btn.Text = "Cooking"
        Me.Cooking_btn.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = Global.TOLCalculator.My.Resources.Resources.Banana1
        Me.PictureBox2.Location = New System.Drawing.Point(42, 430)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(27, 52)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 17
        Me.PictureBox2.TabStop = False
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Location = New System.Drawing.Point(366, 32)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(76, 20)
        Me.TextBox1.TabIndex = 18
        Me.TextBox1.Text = "Quantity"
        '
        'lblMsg
        '
        Me.lblMsg.AutoSize = True
        Me.lblMsg.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblMsg.Image = CType(resources.GetObject("lblMsg.Image"), System.Drawing.Image)
        Me.lblMsg.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblMsg.Location = New System.Drawing.Point(3, 22)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(343, 858)
        Me.lblMsg.TabIndex = 22
        Me.lblMsg.Text = resources.GetString("lblMsg.Text")
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'tmrScroll
        '
        '
        'PicHolder
        '
        Me.PicHolder.Location = New System.Drawing.Point(3, 13)
        Me.PicHolder.Name = "PicHolder"
        Me.PicHolder.Size = New System.Drawing.Size(342, 253)
        Me.PicHolder.TabIndex = 23
        Me.PicHolder.TabStop = False
        '
        'Item
        '
        Me.Item.Text = "Select a Resource"
        Me.Item.Width = 400
        '
        'Index
        '
        Me.Index.Text = ""
        Me.Index.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Index.Width = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.ListBox1)
        Me.Panel1.Controls.Add(Me.ComboBox1)
        Me.Panel1.Controls.Add(Me.Blacksmithing_btn)
        Me.Panel1.Controls.Add(Me.Tinkering_btn)
        Me.Panel1.Controls.Add(Me.Cooking_btn)
        Me.Panel1.Controls.Add(Me.Tailoring_btn)
        Me.Panel1.Controls.Add(Me.Buffs_btn)
        Me.Panel1.Controls.Add(Me.Farming_btn)
        Me.Panel1.Controls.Add(Me.Fishing_btn)
        Me.Panel1.Controls.Add(Me.Ranching_btn)
        Me.Panel1.Controls.Add(Me.Carpentry_btn)
        Me.Panel1.Location = New System.Drawing.Point(12, 164)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(445, 345)
        Me.Panel1.TabIndex = 24
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.ListView1)
        Me.Panel2.Location = New System.Drawing.Point(97, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(348, 269)
        Me.Panel2.TabIndex = 25
        Me.Panel2.Visible = False
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label1.Font = New System.Drawing.Font("Cooper Black", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(52, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(221, 46)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Resource Lookup"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(218, 25)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(95, 81)
        Me.Button3.TabIndex = 26
        Me.Button3.Text = "Recipe Center"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(359, 25)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(95, 81)
        Me.Button4.TabIndex = 27
        Me.Button4.Text = "Resource Center"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lblMsg)
        Me.Panel3.Controls.Add(Me.PicHolder)
        Me.Panel3.Location = New System.Drawing.Point(94, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(348, 269)
        Me.Panel3.TabIndex = 27
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(471, 489)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "Tree of Life - Resource Calculator v3.0"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicHolder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Button1 As Button
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label3 As Label
    Friend WithEvents ListView1 As ListView
    Friend WithEvents Blacksmithing_btn As Button
    Friend WithEvents Tinkering_btn As Button
    Friend WithEvents Tailoring_btn As Button
    Friend WithEvents Farming_btn As Button
    Friend WithEvents Ranching_btn As Button
    Friend WithEvents Carpentry_btn As Button
    Friend WithEvents Fishing_btn As Button
    Friend WithEvents Buffs_btn As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Cooking_btn As Button
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents lblMsg As Label
    Friend WithEvents tmrScroll As Timer
    Friend WithEvents PicHolder As PictureBox
    Friend WithEvents Item As ColumnHeader
    Friend WithEvents Index As ColumnHeader
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Button3 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Panel3 As Panel
End Class
