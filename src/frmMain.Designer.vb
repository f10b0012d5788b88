Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ArquivoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmNovo = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmAbrir = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSalvar = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSalvarComo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmImprimir = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmSair = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesfazerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.RecortarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopiarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisualizarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BarraDeFerramentasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BarraDeEstadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HardwareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SerialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmGravar = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmLer = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmRun = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmStop = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmTelefones = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmAlteraSenha = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmVersao = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSinal = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmDebug = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmReset = New System.Windows.Forms.ToolStripMenuItem()
        Me.AjudaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TópicosDeAjudaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.SobreCellControlSoftToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerificaAtualizaçõesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbNovo = New System.Windows.Forms.ToolStripButton()
        Me.tsbAbrir = New System.Windows.Forms.ToolStripButton()
        Me.tsbSalvar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSerial = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbRecortar = New System.Windows.Forms.ToolStripButton()
        Me.tsbCopiar = New System.Windows.Forms.ToolStripButton()
        Me.tsbColar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbImprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbGravar = New System.Windows.Forms.ToolStripButton()
        Me.tsbLer = New System.Windows.Forms.ToolStripButton()
        Me.tsbAtualizar = New System.Windows.Forms.ToolStripButton()
        Me.tsbRun = New System.Windows.Forms.ToolStripButton()
        Me.tsbStop = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbTelefones = New System.Windows.Forms.ToolStripButton()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.btnEdita = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.lvwMsg = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbStopBits = New System.Windows.Forms.ComboBox()
        Me.cmbParidade = New System.Windows.Forms.ComboBox()
        Me.cmbBaudRate = New System.Windows.Forms.ComboBox()
        Me.numAdd = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.numAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArquivoToolStripMenuItem, Me.EditarToolStripMenuItem, Me.VisualizarToolStripMenuItem, Me.HardwareToolStripMenuItem, Me.AjudaToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(660, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ArquivoToolStripMenuItem
        '
        Me.ArquivoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmNovo, Me.tsmAbrir, Me.tsmSalvar, Me.tsmSalvarComo, Me.ToolStripMenuItem1, Me.tsmImprimir, Me.ToolStripMenuItem2, Me.tsmSair})
        Me.ArquivoToolStripMenuItem.Name = "ArquivoToolStripMenuItem"
        Me.ArquivoToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.ArquivoToolStripMenuItem.Text = "Arquivo"
        '
        'tsmNovo
        '
        Me.tsmNovo.Name = "tsmNovo"
        Me.tsmNovo.Size = New System.Drawing.Size(148, 22)
        Me.tsmNovo.Text = "Novo"
        '
        'tsmAbrir
        '
        Me.tsmAbrir.Name = "tsmAbrir"
        Me.tsmAbrir.Size = New System.Drawing.Size(148, 22)
        Me.tsmAbrir.Text = "Abrir"
        '
        'tsmSalvar
        '
        Me.tsmSalvar.Name = "tsmSalvar"
        Me.tsmSalvar.Size = New System.Drawing.Size(148, 22)
        Me.tsmSalvar.Text = "Salvar"
        '
        'tsmSalvarComo
        '
        Me.tsmSalvarComo.Name = "tsmSalvarComo"
        Me.tsmSalvarComo.Size = New System.Drawing.Size(148, 22)
        Me.tsmSalvarComo.Text = "Salvar como..."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(145, 6)
        '
        'tsmImprimir
        '
        Me.tsmImprimir.Name = "tsmImprimir"
        Me.tsmImprimir.Size = New System.Drawing.Size(148, 22)
        Me.tsmImprimir.Text = "Imprimir"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(145, 6)
        '
        'tsmSair
        '
        Me.tsmSair.Name = "tsmSair"
        Me.tsmSair.Size = New System.Drawing.Size(148, 22)
        Me.tsmSair.Text = "Sair"
        '
        'EditarToolStripMenuItem
        '
        Me.EditarToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DesfazerToolStripMenuItem, Me.ToolStripMenuItem3, Me.RecortarToolStripMenuItem, Me.ColarToolStripMenuItem, Me.CopiarToolStripMenuItem})
        Me.EditarToolStripMenuItem.Name = "EditarToolStripMenuItem"
        Me.EditarToolStripMenuItem.Size = New System.Drawing.Size(49, 20)
        Me.EditarToolStripMenuItem.Text = "Editar"
        '
        'DesfazerToolStripMenuItem
        '
        Me.DesfazerToolStripMenuItem.Name = "DesfazerToolStripMenuItem"
        Me.DesfazerToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.DesfazerToolStripMenuItem.Text = "Desfazer"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(115, 6)
        '
        'RecortarToolStripMenuItem
        '
        Me.RecortarToolStripMenuItem.Name = "RecortarToolStripMenuItem"
        Me.RecortarToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.RecortarToolStripMenuItem.Text = "Recortar"
        '
        'ColarToolStripMenuItem
        '
        Me.ColarToolStripMenuItem.Name = "ColarToolStripMenuItem"
        Me.ColarToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.ColarToolStripMenuItem.Text = "Colar"
        '
        'CopiarToolStripMenuItem
        '
        Me.CopiarToolStripMenuItem.Name = "CopiarToolStripMenuItem"
        Me.CopiarToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.CopiarToolStripMenuItem.Text = "Copiar"
        '
        'VisualizarToolStripMenuItem
        '
        Me.VisualizarToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BarraDeFerramentasToolStripMenuItem, Me.BarraDeEstadoToolStripMenuItem})
        Me.VisualizarToolStripMenuItem.Name = "VisualizarToolStripMenuItem"
        Me.VisualizarToolStripMenuItem.Size = New System.Drawing.Size(68, 20)
        Me.VisualizarToolStripMenuItem.Text = "Visualizar"
        '
        'BarraDeFerramentasToolStripMenuItem
        '
        Me.BarraDeFerramentasToolStripMenuItem.Name = "BarraDeFerramentasToolStripMenuItem"
        Me.BarraDeFerramentasToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.BarraDeFerramentasToolStripMenuItem.Text = "Barra de Ferramentas"
        '
        'BarraDeEstadoToolStripMenuItem
        '
        Me.BarraDeEstadoToolStripMenuItem.Name = "BarraDeEstadoToolStripMenuItem"
        Me.BarraDeEstadoToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.BarraDeEstadoToolStripMenuItem.Text = "Barra de Estado"
        '
        'HardwareToolStripMenuItem
        '
        Me.HardwareToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SerialToolStripMenuItem, Me.ToolStripMenuItem4, Me.tsmGravar, Me.tsmLer, Me.ToolStripMenuItem5, Me.tsmRun, Me.tsmStop, Me.ToolStripMenuItem6, Me.tsmTelefones, Me.ToolStripMenuItem9, Me.tsmAlteraSenha, Me.tsmVersao, Me.tsmSinal, Me.tsmUpdate, Me.ToolStripMenuItem7, Me.tsmDebug, Me.tsmReset})
        Me.HardwareToolStripMenuItem.Name = "HardwareToolStripMenuItem"
        Me.HardwareToolStripMenuItem.Size = New System.Drawing.Size(70, 20)
        Me.HardwareToolStripMenuItem.Text = "Hardware"
        '
        'SerialToolStripMenuItem
        '
        Me.SerialToolStripMenuItem.Name = "SerialToolStripMenuItem"
        Me.SerialToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.SerialToolStripMenuItem.Text = "Serial"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(200, 6)
        '
        'tsmGravar
        '
        Me.tsmGravar.Name = "tsmGravar"
        Me.tsmGravar.Size = New System.Drawing.Size(203, 22)
        Me.tsmGravar.Text = "Gravar"
        '
        'tsmLer
        '
        Me.tsmLer.Name = "tsmLer"
        Me.tsmLer.Size = New System.Drawing.Size(203, 22)
        Me.tsmLer.Text = "Ler"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(200, 6)
        '
        'tsmRun
        '
        Me.tsmRun.Name = "tsmRun"
        Me.tsmRun.Size = New System.Drawing.Size(203, 22)
        Me.tsmRun.Text = "Run"
        '
        'tsmStop
        '
        Me.tsmStop.Name = "tsmStop"
        Me.tsmStop.Size = New System.Drawing.Size(203, 22)
        Me.tsmStop.Text = "Stop"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(200, 6)
        '
        'tsmTelefones
        '
        Me.tsmTelefones.Name = "tsmTelefones"
        Me.tsmTelefones.Size = New System.Drawing.Size(203, 22)
        Me.tsmTelefones.Text = "Lista de Telefones"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(200, 6)
        '
        'tsmAlteraSenha
        '
        Me.tsmAlteraSenha.Name = "tsmAlteraSenha"
        Me.tsmAlteraSenha.Size = New System.Drawing.Size(203, 22)
        Me.tsmAlteraSenha.Text = "Altera Senha (PIN)"
        '
        'tsmVersao
        '
        Me.tsmVersao.Name = "tsmVersao"
        Me.tsmVersao.Size = New System.Drawing.Size(203, 22)
        Me.tsmVersao.Text = "Versão do Firmware"
        '
        'tsmSinal
        '
        Me.tsmSinal.Name = "tsmSinal"
        Me.tsmSinal.Size = New System.Drawing.Size(203, 22)
        Me.tsmSinal.Text = "Nível do Sinal da Antena"
        '
        'tsmUpdate
        '
        Me.tsmUpdate.Name = "tsmUpdate"
        Me.tsmUpdate.Size = New System.Drawing.Size(203, 22)
        Me.tsmUpdate.Text = "Update de Firmware"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(200, 6)
        '
        'tsmDebug
        '
        Me.tsmDebug.Name = "tsmDebug"
        Me.tsmDebug.Size = New System.Drawing.Size(203, 22)
        Me.tsmDebug.Text = "Debug"
        '
        'tsmReset
        '
        Me.tsmReset.Name = "tsmReset"
        Me.tsmReset.Size = New System.Drawing.Size(203, 22)
        Me.tsmReset.Text = "Reset da Senha"
        '
        'AjudaToolStripMenuItem
        '
        Me.AjudaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TópicosDeAjudaToolStripMenuItem, Me.ToolStripMenuItem8, Me.SobreCellControlSoftToolStripMenuItem, Me.VerificaAtualizaçõesToolStripMenuItem})
        Me.AjudaToolStripMenuItem.Name = "AjudaToolStripMenuItem"
        Me.AjudaToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.AjudaToolStripMenuItem.Text = "Ajuda"
        '
        'TópicosDeAjudaToolStripMenuItem
        '
        Me.TópicosDeAjudaToolStripMenuItem.Name = "TópicosDeAjudaToolStripMenuItem"
        Me.TópicosDeAjudaToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.TópicosDeAjudaToolStripMenuItem.Text = "Tópicos de Ajuda"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(185, 6)
        '
        'SobreCellControlSoftToolStripMenuItem
        '
        Me.SobreCellControlSoftToolStripMenuItem.Name = "SobreCellControlSoftToolStripMenuItem"
        Me.SobreCellControlSoftToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.SobreCellControlSoftToolStripMenuItem.Text = "Sobre CellControlSoft"
        '
        'VerificaAtualizaçõesToolStripMenuItem
        '
        Me.VerificaAtualizaçõesToolStripMenuItem.Name = "VerificaAtualizaçõesToolStripMenuItem"
        Me.VerificaAtualizaçõesToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.VerificaAtualizaçõesToolStripMenuItem.Text = "Verifica Atualizações"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNovo, Me.tsbAbrir, Me.tsbSalvar, Me.ToolStripSeparator1, Me.tsbSerial, Me.ToolStripSeparator2, Me.tsbRecortar, Me.tsbCopiar, Me.tsbColar, Me.ToolStripSeparator3, Me.tsbImprimir, Me.ToolStripSeparator4, Me.tsbGravar, Me.tsbLer, Me.tsbAtualizar, Me.tsbRun, Me.tsbStop, Me.ToolStripSeparator5, Me.tsbTelefones})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(660, 25)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbNovo
        '
        Me.tsbNovo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNovo.Image = CType(resources.GetObject("tsbNovo.Image"), System.Drawing.Image)
        Me.tsbNovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNovo.Name = "tsbNovo"
        Me.tsbNovo.Size = New System.Drawing.Size(23, 22)
        Me.tsbNovo.Text = "ToolStripButton1"
        Me.tsbNovo.ToolTipText = "Novo"
        '
        'tsbAbrir
        '
        Me.tsbAbrir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAbrir.Image = CType(resources.GetObject("tsbAbrir.Image"), System.Drawing.Image)
        Me.tsbAbrir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAbrir.Name = "tsbAbrir"
        Me.tsbAbrir.Size = New System.Drawing.Size(23, 22)
        Me.tsbAbrir.Text = "ToolStripButton2"
        Me.tsbAbrir.ToolTipText = "Abrir"
        '
        'tsbSalvar
        '
        Me.tsbSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSalvar.Image = CType(resources.GetObject("tsbSalvar.Image"), System.Drawing.Image)
        Me.tsbSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalvar.Name = "tsbSalvar"
        Me.tsbSalvar.Size = New System.Drawing.Size(23, 22)
        Me.tsbSalvar.Text = "ToolStripButton3"
        Me.tsbSalvar.ToolTipText = "Salvar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSerial
        '
        Me.tsbSerial.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSerial.Image = CType(resources.GetObject("tsbSerial.Image"), System.Drawing.Image)
        Me.tsbSerial.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSerial.Name = "tsbSerial"
        Me.tsbSerial.Size = New System.Drawing.Size(23, 22)
        Me.tsbSerial.Text = "ToolStripButton4"
        Me.tsbSerial.ToolTipText = "Configurar comunicação"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbRecortar
        '
        Me.tsbRecortar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbRecortar.Image = CType(resources.GetObject("tsbRecortar.Image"), System.Drawing.Image)
        Me.tsbRecortar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRecortar.Name = "tsbRecortar"
        Me.tsbRecortar.Size = New System.Drawing.Size(23, 22)
        Me.tsbRecortar.Text = "ToolStripButton5"
        Me.tsbRecortar.ToolTipText = "Recortar"
        '
        'tsbCopiar
        '
        Me.tsbCopiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCopiar.Image = CType(resources.GetObject("tsbCopiar.Image"), System.Drawing.Image)
        Me.tsbCopiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCopiar.Name = "tsbCopiar"
        Me.tsbCopiar.Size = New System.Drawing.Size(23, 22)
        Me.tsbCopiar.Text = "ToolStripButton6"
        Me.tsbCopiar.ToolTipText = "Copiar"
        '
        'tsbColar
        '
        Me.tsbColar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbColar.Image = CType(resources.GetObject("tsbColar.Image"), System.Drawing.Image)
        Me.tsbColar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbColar.Name = "tsbColar"
        Me.tsbColar.Size = New System.Drawing.Size(23, 22)
        Me.tsbColar.Text = "ToolStripButton7"
        Me.tsbColar.ToolTipText = "Colar"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbImprimir
        '
        Me.tsbImprimir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbImprimir.Image = CType(resources.GetObject("tsbImprimir.Image"), System.Drawing.Image)
        Me.tsbImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbImprimir.Name = "tsbImprimir"
        Me.tsbImprimir.Size = New System.Drawing.Size(23, 22)
        Me.tsbImprimir.Text = "ToolStripButton8"
        Me.tsbImprimir.ToolTipText = "Imprimir"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'tsbGravar
        '
        Me.tsbGravar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbGravar.Image = CType(resources.GetObject("tsbGravar.Image"), System.Drawing.Image)
        Me.tsbGravar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbGravar.Name = "tsbGravar"
        Me.tsbGravar.Size = New System.Drawing.Size(23, 22)
        Me.tsbGravar.Text = "tsbGrava"
        Me.tsbGravar.ToolTipText = "Gravar equipamento"
        '
        'tsbLer
        '
        Me.tsbLer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbLer.Image = CType(resources.GetObject("tsbLer.Image"), System.Drawing.Image)
        Me.tsbLer.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbLer.Name = "tsbLer"
        Me.tsbLer.Size = New System.Drawing.Size(23, 22)
        Me.tsbLer.Text = "ToolStripButton10"
        Me.tsbLer.ToolTipText = "Ler equipamento"
        '
        'tsbAtualizar
        '
        Me.tsbAtualizar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAtualizar.Image = CType(resources.GetObject("tsbAtualizar.Image"), System.Drawing.Image)
        Me.tsbAtualizar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAtualizar.Name = "tsbAtualizar"
        Me.tsbAtualizar.Size = New System.Drawing.Size(23, 22)
        Me.tsbAtualizar.Text = "ToolStripButton11"
        Me.tsbAtualizar.ToolTipText = "Atualizar"
        '
        'tsbRun
        '
        Me.tsbRun.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbRun.Image = CType(resources.GetObject("tsbRun.Image"), System.Drawing.Image)
        Me.tsbRun.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRun.Name = "tsbRun"
        Me.tsbRun.Size = New System.Drawing.Size(23, 22)
        Me.tsbRun.Text = "ToolStripButton12"
        Me.tsbRun.ToolTipText = "Run (rodar)"
        '
        'tsbStop
        '
        Me.tsbStop.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbStop.Image = CType(resources.GetObject("tsbStop.Image"), System.Drawing.Image)
        Me.tsbStop.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbStop.Name = "tsbStop"
        Me.tsbStop.Size = New System.Drawing.Size(23, 22)
        Me.tsbStop.Text = "ToolStripButton13"
        Me.tsbStop.ToolTipText = "Stop (parar)"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'tsbTelefones
        '
        Me.tsbTelefones.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTelefones.Image = CType(resources.GetObject("tsbTelefones.Image"), System.Drawing.Image)
        Me.tsbTelefones.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTelefones.Name = "tsbTelefones"
        Me.tsbTelefones.Size = New System.Drawing.Size(23, 22)
        Me.tsbTelefones.Text = "ToolStripButton14"
        Me.tsbTelefones.ToolTipText = "Lista de Telefones"
        '
        'SerialPort1
        '
        Me.SerialPort1.DtrEnable = True
        '
        'btnEdita
        '
        Me.btnEdita.Location = New System.Drawing.Point(377, 600)
        Me.btnEdita.Name = "btnEdita"
        Me.btnEdita.Size = New System.Drawing.Size(56, 23)
        Me.btnEdita.TabIndex = 9
        Me.btnEdita.Text = "Edita"
        Me.btnEdita.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(315, 600)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(56, 23)
        Me.btnDelete.TabIndex = 8
        Me.btnDelete.Text = "Remove"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(251, 600)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(58, 23)
        Me.btnAdd.TabIndex = 7
        Me.btnAdd.Text = "Adiciona"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'lvwMsg
        '
        Me.lvwMsg.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11})
        Me.lvwMsg.FullRowSelect = True
        Me.lvwMsg.GridLines = True
        Me.lvwMsg.Location = New System.Drawing.Point(12, 158)
        Me.lvwMsg.Name = "lvwMsg"
        Me.lvwMsg.Size = New System.Drawing.Size(636, 436)
        Me.lvwMsg.TabIndex = 10
        Me.lvwMsg.UseCompatibleStateImageBehavior = False
        Me.lvwMsg.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Ind."
        Me.ColumnHeader1.Width = 40
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Mensagem"
        Me.ColumnHeader3.Width = 150
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Fone 1"
        Me.ColumnHeader4.Width = 50
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Fone 2"
        Me.ColumnHeader5.Width = 50
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Fone 3"
        Me.ColumnHeader6.Width = 50
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Fone 4"
        Me.ColumnHeader7.Width = 50
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Fone 5"
        Me.ColumnHeader8.Width = 50
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Fone 6"
        Me.ColumnHeader9.Width = 50
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Fone 7"
        Me.ColumnHeader10.Width = 50
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Fone 8"
        Me.ColumnHeader11.Width = 50
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cmbStopBits)
        Me.GroupBox1.Controls.Add(Me.cmbParidade)
        Me.GroupBox1.Controls.Add(Me.cmbBaudRate)
        Me.GroupBox1.Controls.Add(Me.numAdd)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 52)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(636, 100)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Parametros Gerais"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(301, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Stop Bits"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(301, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Paridade"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(292, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Baud Rate"
        '
        'cmbStopBits
        '
        Me.cmbStopBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStopBits.FormattingEnabled = True
        Me.cmbStopBits.Location = New System.Drawing.Point(356, 73)
        Me.cmbStopBits.Name = "cmbStopBits"
        Me.cmbStopBits.Size = New System.Drawing.Size(121, 21)
        Me.cmbStopBits.TabIndex = 4
        '
        'cmbParidade
        '
        Me.cmbParidade.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbParidade.FormattingEnabled = True
        Me.cmbParidade.Location = New System.Drawing.Point(356, 46)
        Me.cmbParidade.Name = "cmbParidade"
        Me.cmbParidade.Size = New System.Drawing.Size(121, 21)
        Me.cmbParidade.TabIndex = 3
        '
        'cmbBaudRate
        '
        Me.cmbBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaudRate.FormattingEnabled = True
        Me.cmbBaudRate.Location = New System.Drawing.Point(356, 19)
        Me.cmbBaudRate.Name = "cmbBaudRate"
        Me.cmbBaudRate.Size = New System.Drawing.Size(121, 21)
        Me.cmbBaudRate.TabIndex = 2
        '
        'numAdd
        '
        Me.numAdd.Location = New System.Drawing.Point(84, 36)
        Me.numAdd.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numAdd.Name = "numAdd"
        Me.numAdd.Size = New System.Drawing.Size(120, 20)
        Me.numAdd.TabIndex = 1
        Me.numAdd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(22, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Endereço:"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(660, 640)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lvwMsg)
        Me.Controls.Add(Me.btnEdita)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CellControlSoft MB"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.numAdd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ArquivoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmNovo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmAbrir As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmSalvar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmSalvarComo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmImprimir As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmSair As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DesfazerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RecortarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopiarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VisualizarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BarraDeFerramentasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BarraDeEstadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HardwareToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SerialToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmGravar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmLer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmRun As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmStop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmAlteraSenha As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmVersao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmSinal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmUpdate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmDebug As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmReset As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AjudaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TópicosDeAjudaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SobreCellControlSoftToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAbrir As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSerial As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbRecortar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCopiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbColar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbGravar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbLer As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAtualizar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbRun As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbStop As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbTelefones As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnEdita As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkEL1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEL4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEL3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEL2 As System.Windows.Forms.CheckBox
    Friend WithEvents btnTelefones7 As System.Windows.Forms.Button
    Friend WithEvents btnTelefones5 As System.Windows.Forms.Button
    Friend WithEvents btnTelefones3 As System.Windows.Forms.Button
    Friend WithEvents btnTelefones1 As System.Windows.Forms.Button
    Friend WithEvents txtSMS7 As System.Windows.Forms.TextBox
    Friend WithEvents txtSMS5 As System.Windows.Forms.TextBox
    Friend WithEvents txtSMS3 As System.Windows.Forms.TextBox
    Friend WithEvents txtSMS1 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents ckPulso As System.Windows.Forms.CheckBox
    Friend WithEvents ckRetentiva As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtPulso As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnTelefones16 As System.Windows.Forms.Button
    Friend WithEvents btnTelefones15 As System.Windows.Forms.Button
    Friend WithEvents btnTelefones14 As System.Windows.Forms.Button
    Friend WithEvents btnTelefones13 As System.Windows.Forms.Button
    Friend WithEvents btnTelefones12 As System.Windows.Forms.Button
    Friend WithEvents btnTelefones11 As System.Windows.Forms.Button
    Friend WithEvents btnTelefones10 As System.Windows.Forms.Button
    Friend WithEvents btnTelefones9 As System.Windows.Forms.Button
    Friend WithEvents txtSMS16 As System.Windows.Forms.TextBox
    Friend WithEvents txtSMS15 As System.Windows.Forms.TextBox
    Friend WithEvents txtSMS14 As System.Windows.Forms.TextBox
    Friend WithEvents txtSMS13 As System.Windows.Forms.TextBox
    Friend WithEvents txtSMS12 As System.Windows.Forms.TextBox
    Friend WithEvents txtSMS11 As System.Windows.Forms.TextBox
    Friend WithEvents txtSMS10 As System.Windows.Forms.TextBox
    Friend WithEvents txtSMS9 As System.Windows.Forms.TextBox
    Friend WithEvents chkSD4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSD3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSD2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSD1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSL4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSL3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSL2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSL1 As System.Windows.Forms.CheckBox
    Friend WithEvents btnTelefones2 As System.Windows.Forms.Button
    Friend WithEvents txtSMS2 As System.Windows.Forms.TextBox
    Friend WithEvents chkED1 As System.Windows.Forms.CheckBox
    Friend WithEvents btnTelefones4 As System.Windows.Forms.Button
    Friend WithEvents txtSMS4 As System.Windows.Forms.TextBox
    Friend WithEvents chkED2 As System.Windows.Forms.CheckBox
    Friend WithEvents btnTelefones6 As System.Windows.Forms.Button
    Friend WithEvents txtSMS6 As System.Windows.Forms.TextBox
    Friend WithEvents chkED3 As System.Windows.Forms.CheckBox
    Friend WithEvents btnTelefones8 As System.Windows.Forms.Button
    Friend WithEvents txtSMS8 As System.Windows.Forms.TextBox
    Friend WithEvents chkED4 As System.Windows.Forms.CheckBox
    Friend WithEvents lvwMsg As System.Windows.Forms.ListView
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents tsmTelefones As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents numAdd As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbStopBits As System.Windows.Forms.ComboBox
    Friend WithEvents cmbParidade As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents VerificaAtualizaçõesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
End Class
