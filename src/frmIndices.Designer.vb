<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIndices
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
        Dim ListViewItem37 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Dim ListViewItem38 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Dim ListViewItem39 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Dim ListViewItem40 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Dim ListViewItem41 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Dim ListViewItem42 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Dim ListViewItem43 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Dim ListViewItem44 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Dim ListViewItem45 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIndices))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtIndice = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.btnReceber = New System.Windows.Forms.Button()
        Me.btnEnviar = New System.Windows.Forms.Button()
        Me.frCelular = New System.Windows.Forms.GroupBox()
        Me.txtSMS = New System.Windows.Forms.TextBox()
        Me.lbSMS = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnLimpar = New System.Windows.Forms.Button()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.btnTelefones = New System.Windows.Forms.Button()
        Me.lvwTelefones = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.frSerial = New System.Windows.Forms.GroupBox()
        Me.txtFrameTx = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFrameRx = New System.Windows.Forms.TextBox()
        Me.lbFrame = New System.Windows.Forms.Label()
        Me.cboValor = New System.Windows.Forms.ComboBox()
        Me.cboVariavel = New System.Windows.Forms.ComboBox()
        Me.cboCjDxNet = New System.Windows.Forms.ComboBox()
        Me.frLinearizacao = New System.Windows.Forms.GroupBox()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.lbPt = New System.Windows.Forms.Label()
        Me.lbBB = New System.Windows.Forms.Label()
        Me.lbA2 = New System.Windows.Forms.Label()
        Me.lbA1 = New System.Windows.Forms.Label()
        Me.cboPt = New System.Windows.Forms.ComboBox()
        Me.txtBB = New System.Windows.Forms.TextBox()
        Me.txtA2 = New System.Windows.Forms.TextBox()
        Me.txtA1 = New System.Windows.Forms.TextBox()
        Me.lbValor = New System.Windows.Forms.Label()
        Me.lbVariavel = New System.Windows.Forms.Label()
        Me.lbCjDxNet = New System.Windows.Forms.Label()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.frCelular.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.frSerial.SuspendLayout()
        Me.frLinearizacao.SuspendLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtIndice)
        Me.GroupBox1.Controls.Add(Me.GroupBox7)
        Me.GroupBox1.Controls.Add(Me.frCelular)
        Me.GroupBox1.Controls.Add(Me.btnCancel)
        Me.GroupBox1.Controls.Add(Me.btnOK)
        Me.GroupBox1.Controls.Add(Me.btnLimpar)
        Me.GroupBox1.Controls.Add(Me.GroupBox8)
        Me.GroupBox1.Controls.Add(Me.frSerial)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 20)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(677, 466)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(15, 19)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(39, 13)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Indice:"
        '
        'txtIndice
        '
        Me.txtIndice.Location = New System.Drawing.Point(76, 16)
        Me.txtIndice.Name = "txtIndice"
        Me.txtIndice.Size = New System.Drawing.Size(68, 20)
        Me.txtIndice.TabIndex = 12
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.btnReceber)
        Me.GroupBox7.Controls.Add(Me.btnEnviar)
        Me.GroupBox7.Location = New System.Drawing.Point(466, 302)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(200, 54)
        Me.GroupBox7.TabIndex = 11
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Testes"
        '
        'btnReceber
        '
        Me.btnReceber.Location = New System.Drawing.Point(111, 19)
        Me.btnReceber.Name = "btnReceber"
        Me.btnReceber.Size = New System.Drawing.Size(75, 23)
        Me.btnReceber.TabIndex = 6
        Me.btnReceber.Text = "Receber SMS"
        Me.btnReceber.UseVisualStyleBackColor = True
        '
        'btnEnviar
        '
        Me.btnEnviar.Location = New System.Drawing.Point(25, 19)
        Me.btnEnviar.Name = "btnEnviar"
        Me.btnEnviar.Size = New System.Drawing.Size(75, 23)
        Me.btnEnviar.TabIndex = 5
        Me.btnEnviar.Text = "Enviar SMS"
        Me.btnEnviar.UseVisualStyleBackColor = True
        '
        'frCelular
        '
        Me.frCelular.Controls.Add(Me.txtSMS)
        Me.frCelular.Controls.Add(Me.lbSMS)
        Me.frCelular.Location = New System.Drawing.Point(6, 362)
        Me.frCelular.Name = "frCelular"
        Me.frCelular.Size = New System.Drawing.Size(660, 63)
        Me.frCelular.TabIndex = 10
        Me.frCelular.TabStop = False
        Me.frCelular.Text = "Mensagem Celular"
        '
        'txtSMS
        '
        Me.txtSMS.Location = New System.Drawing.Point(42, 25)
        Me.txtSMS.Name = "txtSMS"
        Me.txtSMS.Size = New System.Drawing.Size(612, 20)
        Me.txtSMS.TabIndex = 5
        '
        'lbSMS
        '
        Me.lbSMS.AutoSize = True
        Me.lbSMS.Location = New System.Drawing.Point(6, 28)
        Me.lbSMS.Name = "lbSMS"
        Me.lbSMS.Size = New System.Drawing.Size(30, 13)
        Me.lbSMS.TabIndex = 4
        Me.lbSMS.Text = "SMS"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(591, 431)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancelar"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(510, 431)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnLimpar
        '
        Me.btnLimpar.Location = New System.Drawing.Point(10, 431)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(75, 23)
        Me.btnLimpar.TabIndex = 4
        Me.btnLimpar.Text = "Limpar"
        Me.btnLimpar.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.btnTelefones)
        Me.GroupBox8.Controls.Add(Me.lvwTelefones)
        Me.GroupBox8.Location = New System.Drawing.Point(466, 46)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(200, 250)
        Me.GroupBox8.TabIndex = 3
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Telefones Habilitados"
        '
        'btnTelefones
        '
        Me.btnTelefones.Location = New System.Drawing.Point(61, 218)
        Me.btnTelefones.Name = "btnTelefones"
        Me.btnTelefones.Size = New System.Drawing.Size(75, 23)
        Me.btnTelefones.TabIndex = 2
        Me.btnTelefones.Text = "Edita"
        Me.btnTelefones.UseVisualStyleBackColor = True
        '
        'lvwTelefones
        '
        Me.lvwTelefones.CheckBoxes = True
        Me.lvwTelefones.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lvwTelefones.GridLines = True
        ListViewItem37.StateImageIndex = 0
        ListViewItem38.StateImageIndex = 0
        ListViewItem39.StateImageIndex = 0
        ListViewItem40.StateImageIndex = 0
        ListViewItem41.StateImageIndex = 0
        ListViewItem42.StateImageIndex = 0
        ListViewItem43.StateImageIndex = 0
        ListViewItem44.StateImageIndex = 0
        ListViewItem45.StateImageIndex = 0
        Me.lvwTelefones.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem37, ListViewItem38, ListViewItem39, ListViewItem40, ListViewItem41, ListViewItem42, ListViewItem43, ListViewItem44, ListViewItem45})
        Me.lvwTelefones.Location = New System.Drawing.Point(12, 20)
        Me.lvwTelefones.Name = "lvwTelefones"
        Me.lvwTelefones.Size = New System.Drawing.Size(182, 192)
        Me.lvwTelefones.TabIndex = 1
        Me.lvwTelefones.UseCompatibleStateImageBehavior = False
        Me.lvwTelefones.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Indice"
        Me.ColumnHeader1.Width = 50
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Numero"
        Me.ColumnHeader2.Width = 120
        '
        'frSerial
        '
        Me.frSerial.Controls.Add(Me.txtFrameTx)
        Me.frSerial.Controls.Add(Me.Label1)
        Me.frSerial.Controls.Add(Me.txtFrameRx)
        Me.frSerial.Controls.Add(Me.lbFrame)
        Me.frSerial.Controls.Add(Me.cboValor)
        Me.frSerial.Controls.Add(Me.cboVariavel)
        Me.frSerial.Controls.Add(Me.cboCjDxNet)
        Me.frSerial.Controls.Add(Me.frLinearizacao)
        Me.frSerial.Controls.Add(Me.lbValor)
        Me.frSerial.Controls.Add(Me.lbVariavel)
        Me.frSerial.Controls.Add(Me.lbCjDxNet)
        Me.frSerial.Location = New System.Drawing.Point(6, 46)
        Me.frSerial.Name = "frSerial"
        Me.frSerial.Size = New System.Drawing.Size(454, 310)
        Me.frSerial.TabIndex = 2
        Me.frSerial.TabStop = False
        Me.frSerial.Text = "Serial"
        '
        'txtFrameTx
        '
        Me.txtFrameTx.Location = New System.Drawing.Point(217, 126)
        Me.txtFrameTx.Name = "txtFrameTx"
        Me.txtFrameTx.ReadOnly = True
        Me.txtFrameTx.Size = New System.Drawing.Size(166, 20)
        Me.txtFrameTx.TabIndex = 27
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(57, 129)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 13)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Frame Modbus Escrita"
        '
        'txtFrameRx
        '
        Me.txtFrameRx.Location = New System.Drawing.Point(217, 100)
        Me.txtFrameRx.Name = "txtFrameRx"
        Me.txtFrameRx.ReadOnly = True
        Me.txtFrameRx.Size = New System.Drawing.Size(166, 20)
        Me.txtFrameRx.TabIndex = 25
        '
        'lbFrame
        '
        Me.lbFrame.AutoSize = True
        Me.lbFrame.Location = New System.Drawing.Point(57, 103)
        Me.lbFrame.Name = "lbFrame"
        Me.lbFrame.Size = New System.Drawing.Size(112, 13)
        Me.lbFrame.TabIndex = 24
        Me.lbFrame.Text = "Frame Modbus Leitura"
        '
        'cboValor
        '
        Me.cboValor.FormattingEnabled = True
        Me.cboValor.Location = New System.Drawing.Point(217, 73)
        Me.cboValor.Name = "cboValor"
        Me.cboValor.Size = New System.Drawing.Size(121, 21)
        Me.cboValor.TabIndex = 10
        '
        'cboVariavel
        '
        Me.cboVariavel.FormattingEnabled = True
        Me.cboVariavel.Location = New System.Drawing.Point(217, 46)
        Me.cboVariavel.Name = "cboVariavel"
        Me.cboVariavel.Size = New System.Drawing.Size(121, 21)
        Me.cboVariavel.TabIndex = 3
        '
        'cboCjDxNet
        '
        Me.cboCjDxNet.FormattingEnabled = True
        Me.cboCjDxNet.Location = New System.Drawing.Point(217, 19)
        Me.cboCjDxNet.Name = "cboCjDxNet"
        Me.cboCjDxNet.Size = New System.Drawing.Size(121, 21)
        Me.cboCjDxNet.TabIndex = 22
        '
        'frLinearizacao
        '
        Me.frLinearizacao.Controls.Add(Me.Image1)
        Me.frLinearizacao.Controls.Add(Me.lbPt)
        Me.frLinearizacao.Controls.Add(Me.lbBB)
        Me.frLinearizacao.Controls.Add(Me.lbA2)
        Me.frLinearizacao.Controls.Add(Me.lbA1)
        Me.frLinearizacao.Controls.Add(Me.cboPt)
        Me.frLinearizacao.Controls.Add(Me.txtBB)
        Me.frLinearizacao.Controls.Add(Me.txtA2)
        Me.frLinearizacao.Controls.Add(Me.txtA1)
        Me.frLinearizacao.Location = New System.Drawing.Point(6, 158)
        Me.frLinearizacao.Name = "frLinearizacao"
        Me.frLinearizacao.Size = New System.Drawing.Size(439, 140)
        Me.frLinearizacao.TabIndex = 21
        Me.frLinearizacao.TabStop = False
        Me.frLinearizacao.Text = "Linearização"
        '
        'Image1
        '
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(307, 36)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(97, 69)
        Me.Image1.TabIndex = 8
        Me.Image1.TabStop = False
        '
        'lbPt
        '
        Me.lbPt.AutoSize = True
        Me.lbPt.Location = New System.Drawing.Point(92, 104)
        Me.lbPt.Name = "lbPt"
        Me.lbPt.Size = New System.Drawing.Size(17, 13)
        Me.lbPt.TabIndex = 7
        Me.lbPt.Text = "Pt"
        '
        'lbBB
        '
        Me.lbBB.AutoSize = True
        Me.lbBB.Location = New System.Drawing.Point(91, 78)
        Me.lbBB.Name = "lbBB"
        Me.lbBB.Size = New System.Drawing.Size(21, 13)
        Me.lbBB.TabIndex = 6
        Me.lbBB.Text = "BB"
        '
        'lbA2
        '
        Me.lbA2.AutoSize = True
        Me.lbA2.Location = New System.Drawing.Point(92, 52)
        Me.lbA2.Name = "lbA2"
        Me.lbA2.Size = New System.Drawing.Size(20, 13)
        Me.lbA2.TabIndex = 5
        Me.lbA2.Text = "A2"
        '
        'lbA1
        '
        Me.lbA1.AutoSize = True
        Me.lbA1.Location = New System.Drawing.Point(92, 26)
        Me.lbA1.Name = "lbA1"
        Me.lbA1.Size = New System.Drawing.Size(20, 13)
        Me.lbA1.TabIndex = 4
        Me.lbA1.Text = "A1"
        '
        'cboPt
        '
        Me.cboPt.FormattingEnabled = True
        Me.cboPt.Location = New System.Drawing.Point(136, 101)
        Me.cboPt.Name = "cboPt"
        Me.cboPt.Size = New System.Drawing.Size(121, 21)
        Me.cboPt.TabIndex = 3
        '
        'txtBB
        '
        Me.txtBB.Location = New System.Drawing.Point(136, 75)
        Me.txtBB.Name = "txtBB"
        Me.txtBB.Size = New System.Drawing.Size(100, 20)
        Me.txtBB.TabIndex = 2
        '
        'txtA2
        '
        Me.txtA2.Location = New System.Drawing.Point(136, 49)
        Me.txtA2.Name = "txtA2"
        Me.txtA2.Size = New System.Drawing.Size(100, 20)
        Me.txtA2.TabIndex = 1
        '
        'txtA1
        '
        Me.txtA1.Location = New System.Drawing.Point(136, 23)
        Me.txtA1.Name = "txtA1"
        Me.txtA1.Size = New System.Drawing.Size(100, 20)
        Me.txtA1.TabIndex = 0
        '
        'lbValor
        '
        Me.lbValor.AutoSize = True
        Me.lbValor.Location = New System.Drawing.Point(57, 76)
        Me.lbValor.Name = "lbValor"
        Me.lbValor.Size = New System.Drawing.Size(31, 13)
        Me.lbValor.TabIndex = 17
        Me.lbValor.Text = "Valor"
        '
        'lbVariavel
        '
        Me.lbVariavel.AutoSize = True
        Me.lbVariavel.Location = New System.Drawing.Point(57, 49)
        Me.lbVariavel.Name = "lbVariavel"
        Me.lbVariavel.Size = New System.Drawing.Size(130, 13)
        Me.lbVariavel.TabIndex = 6
        Me.lbVariavel.Text = "Holding Register (40000+)"
        '
        'lbCjDxNet
        '
        Me.lbCjDxNet.AutoSize = True
        Me.lbCjDxNet.Location = New System.Drawing.Point(57, 22)
        Me.lbCjDxNet.Name = "lbCjDxNet"
        Me.lbCjDxNet.Size = New System.Drawing.Size(122, 13)
        Me.lbCjDxNet.TabIndex = 2
        Me.lbCjDxNet.Text = "Endereco do Dispositivo"
        '
        'SerialPort1
        '
        Me.SerialPort1.DtrEnable = True
        '
        'frmIndices
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(704, 502)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmIndices"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Indice"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.frCelular.ResumeLayout(False)
        Me.frCelular.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.frSerial.ResumeLayout(False)
        Me.frSerial.PerformLayout()
        Me.frLinearizacao.ResumeLayout(False)
        Me.frLinearizacao.PerformLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents frSerial As System.Windows.Forms.GroupBox
    Friend WithEvents frLinearizacao As System.Windows.Forms.GroupBox
    Friend WithEvents lbValor As System.Windows.Forms.Label
    Friend WithEvents lbVariavel As System.Windows.Forms.Label
    Friend WithEvents lbCjDxNet As System.Windows.Forms.Label
    Friend WithEvents lvwTelefones As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnLimpar As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents btnReceber As System.Windows.Forms.Button
    Friend WithEvents btnEnviar As System.Windows.Forms.Button
    Friend WithEvents frCelular As System.Windows.Forms.GroupBox
    Friend WithEvents txtSMS As System.Windows.Forms.TextBox
    Friend WithEvents lbSMS As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtIndice As System.Windows.Forms.TextBox
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents cboValor As System.Windows.Forms.ComboBox
    Friend WithEvents cboVariavel As System.Windows.Forms.ComboBox
    Friend WithEvents cboCjDxNet As System.Windows.Forms.ComboBox
    Friend WithEvents lbPt As System.Windows.Forms.Label
    Friend WithEvents lbBB As System.Windows.Forms.Label
    Friend WithEvents lbA2 As System.Windows.Forms.Label
    Friend WithEvents lbA1 As System.Windows.Forms.Label
    Friend WithEvents cboPt As System.Windows.Forms.ComboBox
    Friend WithEvents txtBB As System.Windows.Forms.TextBox
    Friend WithEvents txtA2 As System.Windows.Forms.TextBox
    Friend WithEvents txtA1 As System.Windows.Forms.TextBox
    Friend WithEvents Image1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtFrameRx As System.Windows.Forms.TextBox
    Friend WithEvents lbFrame As System.Windows.Forms.Label
    Friend WithEvents btnTelefones As System.Windows.Forms.Button
    Friend WithEvents txtFrameTx As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
