Partial Class FrmVip_Detalle
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbaPrincipal As System.Windows.Forms.ToolBar
    Friend WithEvents ExhibeTodo As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton11 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Imprimir As System.Windows.Forms.ToolBarButton
    Friend WithEvents imlToolBar As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents grdCdx As System.Windows.Forms.DataGrid
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbVerif As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ctxtClaveGrupo As ControlTextBoxString.clase_TextBoxString
    Friend WithEvents lblGrupo As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ctxtClaveEstado As ControlTextBoxString.clase_TextBoxString
    Friend WithEvents lblEstado As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ctxtClaveCiudad As ControlTextBoxString.clase_TextBoxString
    Friend WithEvents dtpFecha2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents nupMax As System.Windows.Forms.NumericUpDown
    Friend WithEvents nupMin As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbTipo As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbEdoCivil As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSexo As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents dtpFecha1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents PicLogo As System.Windows.Forms.PictureBox
    Friend WithEvents Clave As DataGridTextBoxColumnNoActiveCell
    Friend WithEvents Nombre As DataGridTextBoxColumnNoActiveCell
    Friend WithEvents Fecha As DataGridTextBoxColumnNoActiveCell
    Friend WithEvents TotalCuenta As DataGridTextBoxColumnNoActiveCell
    Friend WithEvents Importe As DataGridTextBoxColumnNoActiveCell
    Friend WithEvents Cuenta As DataGridTextBoxColumnNoActiveCell
    Friend WithEvents Folio As DataGridTextBoxColumnNoActiveCell
    Friend WithEvents Fec As DataGridTextBoxColumnNoActiveCell
    Friend WithEvents Abre As DataGridTextBoxColumnNoActiveCell
    Friend WithEvents Cobro As DataGridTextBoxColumnNoActiveCell
    Friend WithEvents Pos As DataGridTextBoxColumnNoActiveCell
    Friend WithEvents Loc As DataGridTextBoxColumnNoActiveCell
    Friend WithEvents Notas As DataGridTextBoxColumnNoActiveCell
    Friend WithEvents Personas As DataGridTextBoxColumnNoActiveCell
    Friend WithEvents Mesero As DataGridTextBoxColumnNoActiveCell
    Friend WithEvents NombreMesero As DataGridTextBoxColumnNoActiveCell
    Friend WithEvents Clasificacion As DataGridTextBoxColumnNoActiveCell
    Friend WithEvents Cajero As DataGridTextBoxColumnNoActiveCell
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblSaldo As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblCiudad As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblPorc As System.Windows.Forms.Label
    Friend WithEvents Puntos As DataGridTextBoxColumnNoActiveCell
    Friend WithEvents lblConsumos As System.Windows.Forms.Label
    Friend WithEvents lblPuntos As System.Windows.Forms.Label
    Friend WithEvents lblRecompensas As System.Windows.Forms.Label
    Friend WithEvents cmnCiu As System.Windows.Forms.ContextMenu
    Friend WithEvents cmnuConCiu As System.Windows.Forms.MenuItem
    Friend WithEvents cmnGpo As System.Windows.Forms.ContextMenu
    Friend WithEvents cmnConGpo As System.Windows.Forms.MenuItem
    Friend WithEvents cmnEdo As System.Windows.Forms.ContextMenu
    Friend WithEvents cmnConEdo As System.Windows.Forms.MenuItem
    Friend WithEvents txtClaveVip As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmnCli As System.Windows.Forms.ContextMenu
    Friend WithEvents lblCliente As System.Windows.Forms.Label
    Friend WithEvents cnmConCli As System.Windows.Forms.MenuItem
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cmbMes As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDia As System.Windows.Forms.ComboBox
    Friend WithEvents Lugar As DataGridTextBoxColumnNoActiveCell
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtLoc As ControlTextBoxString.clase_TextBoxString
    Friend WithEvents lblLoc As System.Windows.Forms.Label
    Friend WithEvents CmnLoc As System.Windows.Forms.ContextMenu
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents mnuConLoc As System.Windows.Forms.MenuItem

    'Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'REQUERIDO por el Diseñador de Windows Forms
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmVip_Detalle))
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton()
        Me.tbaPrincipal = New System.Windows.Forms.ToolBar()
        Me.ExhibeTodo = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton11 = New System.Windows.Forms.ToolBarButton()
        Me.Imprimir = New System.Windows.Forms.ToolBarButton()
        Me.imlToolBar = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grdCdx = New System.Windows.Forms.DataGrid()
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle()
        Me.Clave = New DataGridTextBoxColumnNoActiveCell()
        Me.Nombre = New DataGridTextBoxColumnNoActiveCell()
        Me.Fecha = New DataGridTextBoxColumnNoActiveCell()
        Me.Lugar = New DataGridTextBoxColumnNoActiveCell()
        Me.TotalCuenta = New DataGridTextBoxColumnNoActiveCell()
        Me.Puntos = New DataGridTextBoxColumnNoActiveCell()
        Me.Importe = New DataGridTextBoxColumnNoActiveCell()
        Me.Cuenta = New DataGridTextBoxColumnNoActiveCell()
        Me.Folio = New DataGridTextBoxColumnNoActiveCell()
        Me.Fec = New DataGridTextBoxColumnNoActiveCell()
        Me.Abre = New DataGridTextBoxColumnNoActiveCell()
        Me.Cobro = New DataGridTextBoxColumnNoActiveCell()
        Me.Pos = New DataGridTextBoxColumnNoActiveCell()
        Me.Loc = New DataGridTextBoxColumnNoActiveCell()
        Me.Notas = New DataGridTextBoxColumnNoActiveCell()
        Me.Personas = New DataGridTextBoxColumnNoActiveCell()
        Me.Mesero = New DataGridTextBoxColumnNoActiveCell()
        Me.NombreMesero = New DataGridTextBoxColumnNoActiveCell()
        Me.Clasificacion = New DataGridTextBoxColumnNoActiveCell()
        Me.Cajero = New DataGridTextBoxColumnNoActiveCell()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.cmbVerif = New System.Windows.Forms.ComboBox()
        Me.ctxtClaveGrupo = New ControlTextBoxString.clase_TextBoxString()
        Me.cmnGpo = New System.Windows.Forms.ContextMenu()
        Me.cmnConGpo = New System.Windows.Forms.MenuItem()
        Me.lblGrupo = New System.Windows.Forms.Label()
        Me.ctxtClaveEstado = New ControlTextBoxString.clase_TextBoxString()
        Me.cmnEdo = New System.Windows.Forms.ContextMenu()
        Me.cmnConEdo = New System.Windows.Forms.MenuItem()
        Me.lblEstado = New System.Windows.Forms.Label()
        Me.ctxtClaveCiudad = New ControlTextBoxString.clase_TextBoxString()
        Me.cmnCiu = New System.Windows.Forms.ContextMenu()
        Me.cmnuConCiu = New System.Windows.Forms.MenuItem()
        Me.lblConsumos = New System.Windows.Forms.Label()
        Me.dtpFecha2 = New System.Windows.Forms.DateTimePicker()
        Me.nupMax = New System.Windows.Forms.NumericUpDown()
        Me.nupMin = New System.Windows.Forms.NumericUpDown()
        Me.cmbTipo = New System.Windows.Forms.ComboBox()
        Me.cmbEdoCivil = New System.Windows.Forms.ComboBox()
        Me.cmbSexo = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dtpFecha1 = New System.Windows.Forms.DateTimePicker()
        Me.lblPuntos = New System.Windows.Forms.Label()
        Me.lblRecompensas = New System.Windows.Forms.Label()
        Me.lblSaldo = New System.Windows.Forms.Label()
        Me.lblCiudad = New System.Windows.Forms.Label()
        Me.lblPorc = New System.Windows.Forms.Label()
        Me.txtClaveVip = New System.Windows.Forms.TextBox()
        Me.cmnCli = New System.Windows.Forms.ContextMenu()
        Me.cnmConCli = New System.Windows.Forms.MenuItem()
        Me.lblCliente = New System.Windows.Forms.Label()
        Me.cmbMes = New System.Windows.Forms.ComboBox()
        Me.cmbDia = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtLoc = New ControlTextBoxString.clase_TextBoxString()
        Me.CmnLoc = New System.Windows.Forms.ContextMenu()
        Me.mnuConLoc = New System.Windows.Forms.MenuItem()
        Me.lblLoc = New System.Windows.Forms.Label()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PicLogo = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        CType(Me.grdCdx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupMin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbaPrincipal
        '
        Me.tbaPrincipal.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton9, Me.ToolBarButton1, Me.ExhibeTodo, Me.ToolBarButton11, Me.Imprimir})
        Me.tbaPrincipal.DropDownArrows = True
        Me.tbaPrincipal.ImageList = Me.imlToolBar
        Me.tbaPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tbaPrincipal.Name = "tbaPrincipal"
        Me.tbaPrincipal.ShowToolTips = True
        Me.tbaPrincipal.Size = New System.Drawing.Size(896, 28)
        Me.tbaPrincipal.TabIndex = 83
        '
        'ExhibeTodo
        '
        Me.ExhibeTodo.ImageIndex = 3
        Me.ExhibeTodo.Name = "ExhibeTodo"
        Me.ExhibeTodo.ToolTipText = "Exhibe todo"
        '
        'ToolBarButton11
        '
        Me.ToolBarButton11.Name = "ToolBarButton11"
        Me.ToolBarButton11.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'Imprimir
        '
        Me.Imprimir.ImageIndex = 0
        Me.Imprimir.Name = "Imprimir"
        Me.Imprimir.ToolTipText = "Imprimir"
        '
        'imlToolBar
        '
        Me.imlToolBar.ImageStream = CType(resources.GetObject("imlToolBar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlToolBar.TransparentColor = System.Drawing.Color.Transparent
        Me.imlToolBar.Images.SetKeyName(0, "")
        Me.imlToolBar.Images.SetKeyName(1, "")
        Me.imlToolBar.Images.SetKeyName(2, "")
        Me.imlToolBar.Images.SetKeyName(3, "")
        Me.imlToolBar.Images.SetKeyName(4, "")
        Me.imlToolBar.Images.SetKeyName(5, "")
        Me.imlToolBar.Images.SetKeyName(6, "")
        '
        'grdCdx
        '
        Me.grdCdx.CaptionForeColor = System.Drawing.Color.White
        Me.grdCdx.DataMember = ""
        Me.grdCdx.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grdCdx.Location = New System.Drawing.Point(8, 16)
        Me.grdCdx.Name = "grdCdx"
        Me.grdCdx.ReadOnly = True
        Me.grdCdx.Size = New System.Drawing.Size(864, 439)
        Me.grdCdx.TabIndex = 0
        Me.grdCdx.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        Me.ToolTip1.SetToolTip(Me.grdCdx, "Clic en columna para ordenar")
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.DataGrid = Me.grdCdx
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.Clave, Me.Nombre, Me.Fecha, Me.Lugar, Me.TotalCuenta, Me.Puntos, Me.Importe, Me.Cuenta, Me.Folio, Me.Fec, Me.Abre, Me.Cobro, Me.Pos, Me.Loc, Me.Notas, Me.Personas, Me.Mesero, Me.NombreMesero, Me.Clasificacion, Me.Cajero})
        Me.DataGridTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle1.MappingName = "tblGrid"
        Me.DataGridTableStyle1.ReadOnly = True
        '
        'Clave
        '
        Me.Clave.Format = ""
        Me.Clave.FormatInfo = Nothing
        Me.Clave.HeaderText = "          Número"
        Me.Clave.MappingName = "aVip"
        Me.Clave.NullText = ""
        Me.Clave.ReadOnly = True
        Me.Clave.Width = 110
        '
        'Nombre
        '
        Me.Nombre.Format = ""
        Me.Nombre.FormatInfo = Nothing
        Me.Nombre.HeaderText = "                      Nombre"
        Me.Nombre.MappingName = "aNom"
        Me.Nombre.NullText = ""
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 240
        '
        'Fecha
        '
        Me.Fecha.Format = ""
        Me.Fecha.FormatInfo = Nothing
        Me.Fecha.HeaderText = "   Fecha"
        Me.Fecha.MappingName = "aFecha"
        Me.Fecha.NullText = ""
        Me.Fecha.ReadOnly = True
        Me.Fecha.Width = 65
        '
        'Lugar
        '
        Me.Lugar.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.Lugar.Format = ""
        Me.Lugar.FormatInfo = Nothing
        Me.Lugar.HeaderText = "Lugar"
        Me.Lugar.MappingName = "aLcc"
        Me.Lugar.NullText = ""
        Me.Lugar.ReadOnly = True
        Me.Lugar.Width = 40
        '
        'TotalCuenta
        '
        Me.TotalCuenta.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.TotalCuenta.Format = "#,##0.00"
        Me.TotalCuenta.FormatInfo = Nothing
        Me.TotalCuenta.HeaderText = "Consumos/Puntos ."
        Me.TotalCuenta.MappingName = "aTot"
        Me.TotalCuenta.NullText = ""
        Me.TotalCuenta.ReadOnly = True
        Me.TotalCuenta.Width = 105
        '
        'Puntos
        '
        Me.Puntos.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.Puntos.Format = "###0"
        Me.Puntos.FormatInfo = Nothing
        Me.Puntos.HeaderText = "Puntos Utilizados ."
        Me.Puntos.MappingName = "aPun"
        Me.Puntos.NullText = ""
        Me.Puntos.Width = 105
        '
        'Importe
        '
        Me.Importe.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.Importe.Format = "#,##0.00"
        Me.Importe.FormatInfo = Nothing
        Me.Importe.HeaderText = "Recompensas ."
        Me.Importe.MappingName = "aImp"
        Me.Importe.NullText = ""
        Me.Importe.ReadOnly = True
        Me.Importe.Width = 105
        '
        'Cuenta
        '
        Me.Cuenta.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.Cuenta.Format = ""
        Me.Cuenta.FormatInfo = Nothing
        Me.Cuenta.HeaderText = "Cuenta ."
        Me.Cuenta.MappingName = "aCta"
        Me.Cuenta.NullText = ""
        Me.Cuenta.ReadOnly = True
        Me.Cuenta.Width = 50
        '
        'Folio
        '
        Me.Folio.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.Folio.Format = ""
        Me.Folio.FormatInfo = Nothing
        Me.Folio.HeaderText = "Folio ."
        Me.Folio.MappingName = "aFol"
        Me.Folio.NullText = ""
        Me.Folio.ReadOnly = True
        Me.Folio.Width = 50
        '
        'Fec
        '
        Me.Fec.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.Fec.Format = ""
        Me.Fec.FormatInfo = Nothing
        Me.Fec.HeaderText = "Fecha"
        Me.Fec.MappingName = "aFec"
        Me.Fec.NullText = ""
        Me.Fec.ReadOnly = True
        Me.Fec.Width = 45
        '
        'Abre
        '
        Me.Abre.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.Abre.Format = ""
        Me.Abre.FormatInfo = Nothing
        Me.Abre.HeaderText = "Abre"
        Me.Abre.MappingName = "aHra"
        Me.Abre.NullText = ""
        Me.Abre.ReadOnly = True
        Me.Abre.Width = 40
        '
        'Cobro
        '
        Me.Cobro.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.Cobro.Format = ""
        Me.Cobro.FormatInfo = Nothing
        Me.Cobro.HeaderText = "Cobro"
        Me.Cobro.MappingName = "aHrc"
        Me.Cobro.NullText = ""
        Me.Cobro.ReadOnly = True
        Me.Cobro.Width = 40
        '
        'Pos
        '
        Me.Pos.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.Pos.Format = ""
        Me.Pos.FormatInfo = Nothing
        Me.Pos.HeaderText = "Pos"
        Me.Pos.MappingName = "aPos"
        Me.Pos.NullText = ""
        Me.Pos.ReadOnly = True
        Me.Pos.Width = 30
        '
        'Loc
        '
        Me.Loc.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.Loc.Format = ""
        Me.Loc.FormatInfo = Nothing
        Me.Loc.HeaderText = "Loc"
        Me.Loc.MappingName = "aLoc"
        Me.Loc.NullText = ""
        Me.Loc.ReadOnly = True
        Me.Loc.Width = 30
        '
        'Notas
        '
        Me.Notas.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.Notas.Format = ""
        Me.Notas.FormatInfo = Nothing
        Me.Notas.HeaderText = "Not"
        Me.Notas.MappingName = "aNot"
        Me.Notas.NullText = ""
        Me.Notas.ReadOnly = True
        Me.Notas.Width = 30
        '
        'Personas
        '
        Me.Personas.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.Personas.Format = ""
        Me.Personas.FormatInfo = Nothing
        Me.Personas.HeaderText = "Per"
        Me.Personas.MappingName = "aPer"
        Me.Personas.NullText = ""
        Me.Personas.ReadOnly = True
        Me.Personas.Width = 30
        '
        'Mesero
        '
        Me.Mesero.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.Mesero.Format = ""
        Me.Mesero.FormatInfo = Nothing
        Me.Mesero.HeaderText = "Mro"
        Me.Mesero.MappingName = "aNum"
        Me.Mesero.NullText = ""
        Me.Mesero.ReadOnly = True
        Me.Mesero.Width = 40
        '
        'NombreMesero
        '
        Me.NombreMesero.Format = ""
        Me.NombreMesero.FormatInfo = Nothing
        Me.NombreMesero.HeaderText = "Nombre"
        Me.NombreMesero.MappingName = "aMro"
        Me.NombreMesero.NullText = ""
        Me.NombreMesero.ReadOnly = True
        Me.NombreMesero.Width = 70
        '
        'Clasificacion
        '
        Me.Clasificacion.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.Clasificacion.Format = ""
        Me.Clasificacion.FormatInfo = Nothing
        Me.Clasificacion.HeaderText = "Cla"
        Me.Clasificacion.MappingName = "aCla"
        Me.Clasificacion.NullText = ""
        Me.Clasificacion.ReadOnly = True
        Me.Clasificacion.Width = 30
        '
        'Cajero
        '
        Me.Cajero.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.Cajero.Format = ""
        Me.Cajero.FormatInfo = Nothing
        Me.Cajero.HeaderText = "Caj"
        Me.Cajero.MappingName = "aCaj"
        Me.Cajero.NullText = ""
        Me.Cajero.ReadOnly = True
        Me.Cajero.Width = 40
        '
        'lblTotal
        '
        Me.lblTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotal.Location = New System.Drawing.Point(8, 26)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(40, 16)
        Me.lblTotal.TabIndex = 137
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblTotal, "Total de registros")
        '
        'cmbVerif
        '
        Me.cmbVerif.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVerif.Items.AddRange(New Object() {"", "Si Verificados", "No verificados"})
        Me.cmbVerif.Location = New System.Drawing.Point(184, 24)
        Me.cmbVerif.Name = "cmbVerif"
        Me.cmbVerif.Size = New System.Drawing.Size(96, 21)
        Me.cmbVerif.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cmbVerif, "Datos verificados")
        '
        'ctxtClaveGrupo
        '
        Me.ctxtClaveGrupo.ContextMenu = Me.cmnGpo
        Me.ctxtClaveGrupo.Location = New System.Drawing.Point(288, 64)
        Me.ctxtClaveGrupo.MaxLength = 3
        Me.ctxtClaveGrupo.Name = "ctxtClaveGrupo"
        Me.ctxtClaveGrupo.Size = New System.Drawing.Size(32, 20)
        Me.ctxtClaveGrupo.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.ctxtClaveGrupo, "Clic derecha par consultar grupos")
        '
        'cmnGpo
        '
        Me.cmnGpo.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmnConGpo})
        '
        'cmnConGpo
        '
        Me.cmnConGpo.Index = 0
        Me.cmnConGpo.Text = "Consulta grupos"
        '
        'lblGrupo
        '
        Me.lblGrupo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGrupo.Location = New System.Drawing.Point(320, 64)
        Me.lblGrupo.Name = "lblGrupo"
        Me.lblGrupo.Size = New System.Drawing.Size(144, 20)
        Me.lblGrupo.TabIndex = 133
        Me.lblGrupo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lblGrupo, "Grupo")
        '
        'ctxtClaveEstado
        '
        Me.ctxtClaveEstado.ContextMenu = Me.cmnEdo
        Me.ctxtClaveEstado.Location = New System.Drawing.Point(472, 64)
        Me.ctxtClaveEstado.MaxLength = 3
        Me.ctxtClaveEstado.Name = "ctxtClaveEstado"
        Me.ctxtClaveEstado.Size = New System.Drawing.Size(32, 20)
        Me.ctxtClaveEstado.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.ctxtClaveEstado, "Clic derecha par consultar estados")
        '
        'cmnEdo
        '
        Me.cmnEdo.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmnConEdo})
        '
        'cmnConEdo
        '
        Me.cmnConEdo.Index = 0
        Me.cmnConEdo.Text = "Consulta estados"
        '
        'lblEstado
        '
        Me.lblEstado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEstado.Location = New System.Drawing.Point(504, 64)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(160, 20)
        Me.lblEstado.TabIndex = 130
        Me.lblEstado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lblEstado, "Estado")
        '
        'ctxtClaveCiudad
        '
        Me.ctxtClaveCiudad.ContextMenu = Me.cmnCiu
        Me.ctxtClaveCiudad.Location = New System.Drawing.Point(472, 24)
        Me.ctxtClaveCiudad.MaxLength = 3
        Me.ctxtClaveCiudad.Name = "ctxtClaveCiudad"
        Me.ctxtClaveCiudad.Size = New System.Drawing.Size(32, 20)
        Me.ctxtClaveCiudad.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.ctxtClaveCiudad, "Clic derecha par consultar ciudades")
        '
        'cmnCiu
        '
        Me.cmnCiu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmnuConCiu})
        '
        'cmnuConCiu
        '
        Me.cmnuConCiu.Index = 0
        Me.cmnuConCiu.Text = "Consulta ciudades"
        '
        'lblConsumos
        '
        Me.lblConsumos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblConsumos.Location = New System.Drawing.Point(56, 26)
        Me.lblConsumos.Name = "lblConsumos"
        Me.lblConsumos.Size = New System.Drawing.Size(80, 16)
        Me.lblConsumos.TabIndex = 127
        Me.lblConsumos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblConsumos, "Total de Consumos / Puntos")
        '
        'dtpFecha2
        '
        Me.dtpFecha2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFecha2.Location = New System.Drawing.Point(376, 24)
        Me.dtpFecha2.Name = "dtpFecha2"
        Me.dtpFecha2.Size = New System.Drawing.Size(88, 20)
        Me.dtpFecha2.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.dtpFecha2, "Fecha final")
        Me.dtpFecha2.Value = New Date(2000, 1, 1, 0, 0, 0, 0)
        '
        'nupMax
        '
        Me.nupMax.Location = New System.Drawing.Point(48, 64)
        Me.nupMax.Maximum = New Decimal(New Integer() {110, 0, 0, 0})
        Me.nupMax.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nupMax.Name = "nupMax"
        Me.nupMax.Size = New System.Drawing.Size(40, 20)
        Me.nupMax.TabIndex = 6
        Me.nupMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nupMax, "Edad máxima")
        Me.nupMax.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'nupMin
        '
        Me.nupMin.Location = New System.Drawing.Point(8, 64)
        Me.nupMin.Maximum = New Decimal(New Integer() {110, 0, 0, 0})
        Me.nupMin.Name = "nupMin"
        Me.nupMin.Size = New System.Drawing.Size(40, 20)
        Me.nupMin.TabIndex = 5
        Me.nupMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nupMin, "Edad mínima")
        Me.nupMin.Value = New Decimal(New Integer() {18, 0, 0, 0})
        '
        'cmbTipo
        '
        Me.cmbTipo.DisplayMember = "0"
        Me.cmbTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipo.Items.AddRange(New Object() {"Cliente Vip", "Certificado"})
        Me.cmbTipo.Location = New System.Drawing.Point(8, 24)
        Me.cmbTipo.Name = "cmbTipo"
        Me.cmbTipo.Size = New System.Drawing.Size(80, 21)
        Me.cmbTipo.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cmbTipo, "Tipo: Cliente Vip o Certificado")
        '
        'cmbEdoCivil
        '
        Me.cmbEdoCivil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEdoCivil.Items.AddRange(New Object() {"", "Soltero", "Casado", "Viudo", "Divorciado", "Unión libre"})
        Me.cmbEdoCivil.Location = New System.Drawing.Point(96, 64)
        Me.cmbEdoCivil.Name = "cmbEdoCivil"
        Me.cmbEdoCivil.Size = New System.Drawing.Size(80, 21)
        Me.cmbEdoCivil.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.cmbEdoCivil, "Estado civil")
        '
        'cmbSexo
        '
        Me.cmbSexo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSexo.Items.AddRange(New Object() {"", "Masculino", "Femenino"})
        Me.cmbSexo.Location = New System.Drawing.Point(96, 24)
        Me.cmbSexo.Name = "cmbSexo"
        Me.cmbSexo.Size = New System.Drawing.Size(80, 21)
        Me.cmbSexo.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmbSexo, "Sexo")
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Location = New System.Drawing.Point(288, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(176, 16)
        Me.Label12.TabIndex = 112
        Me.Label12.Text = "Movimientos"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label12, "Movimientos")
        '
        'dtpFecha1
        '
        Me.dtpFecha1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFecha1.Location = New System.Drawing.Point(288, 24)
        Me.dtpFecha1.Name = "dtpFecha1"
        Me.dtpFecha1.Size = New System.Drawing.Size(88, 20)
        Me.dtpFecha1.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.dtpFecha1, "Fecha inicial")
        Me.dtpFecha1.Value = New Date(2000, 1, 1, 0, 0, 0, 0)
        '
        'lblPuntos
        '
        Me.lblPuntos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPuntos.Location = New System.Drawing.Point(136, 26)
        Me.lblPuntos.Name = "lblPuntos"
        Me.lblPuntos.Size = New System.Drawing.Size(80, 16)
        Me.lblPuntos.TabIndex = 129
        Me.lblPuntos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPuntos, "Puntos Utilizados")
        '
        'lblRecompensas
        '
        Me.lblRecompensas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRecompensas.ForeColor = System.Drawing.Color.Red
        Me.lblRecompensas.Location = New System.Drawing.Point(304, 26)
        Me.lblRecompensas.Name = "lblRecompensas"
        Me.lblRecompensas.Size = New System.Drawing.Size(80, 16)
        Me.lblRecompensas.TabIndex = 131
        Me.lblRecompensas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblRecompensas, "Recompensas en Importe")
        '
        'lblSaldo
        '
        Me.lblSaldo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSaldo.Location = New System.Drawing.Point(216, 26)
        Me.lblSaldo.Name = "lblSaldo"
        Me.lblSaldo.Size = New System.Drawing.Size(80, 16)
        Me.lblSaldo.TabIndex = 133
        Me.lblSaldo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblSaldo, "Saldo Actual en Puntos")
        '
        'lblCiudad
        '
        Me.lblCiudad.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCiudad.Location = New System.Drawing.Point(504, 24)
        Me.lblCiudad.Name = "lblCiudad"
        Me.lblCiudad.Size = New System.Drawing.Size(160, 20)
        Me.lblCiudad.TabIndex = 139
        Me.lblCiudad.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lblCiudad, "Ciudad")
        '
        'lblPorc
        '
        Me.lblPorc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPorc.Location = New System.Drawing.Point(384, 26)
        Me.lblPorc.Name = "lblPorc"
        Me.lblPorc.Size = New System.Drawing.Size(48, 16)
        Me.lblPorc.TabIndex = 139
        Me.lblPorc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPorc, "Porcentaje de Recompensas")
        '
        'txtClaveVip
        '
        Me.txtClaveVip.ContextMenu = Me.cmnCli
        Me.txtClaveVip.Location = New System.Drawing.Point(8, 24)
        Me.txtClaveVip.MaxLength = 20
        Me.txtClaveVip.Name = "txtClaveVip"
        Me.txtClaveVip.Size = New System.Drawing.Size(128, 20)
        Me.txtClaveVip.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtClaveVip, "Clic derecha par consultar clientes")
        '
        'cmnCli
        '
        Me.cmnCli.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cnmConCli})
        '
        'cnmConCli
        '
        Me.cnmConCli.Index = 0
        Me.cnmConCli.Text = "Consulta clientes Vip"
        '
        'lblCliente
        '
        Me.lblCliente.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCliente.Location = New System.Drawing.Point(136, 24)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(272, 20)
        Me.lblCliente.TabIndex = 141
        Me.lblCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lblCliente, "Nombre del Cliente Vip")
        '
        'cmbMes
        '
        Me.cmbMes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMes.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmbMes.Location = New System.Drawing.Point(232, 64)
        Me.cmbMes.Name = "cmbMes"
        Me.cmbMes.Size = New System.Drawing.Size(40, 21)
        Me.cmbMes.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.cmbMes, "Mes de Nacimiento")
        '
        'cmbDia
        '
        Me.cmbDia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDia.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmbDia.Location = New System.Drawing.Point(192, 64)
        Me.cmbDia.Name = "cmbDia"
        Me.cmbDia.Size = New System.Drawing.Size(40, 21)
        Me.cmbDia.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.cmbDia, "Dia de Nacimiento")
        '
        'Label20
        '
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label20.Location = New System.Drawing.Point(8, 8)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(192, 16)
        Me.Label20.TabIndex = 137
        Me.Label20.Text = "Lugar (Localización)"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label20, "Lugar o localización")
        '
        'txtLoc
        '
        Me.txtLoc.ContextMenu = Me.CmnLoc
        Me.txtLoc.Location = New System.Drawing.Point(8, 24)
        Me.txtLoc.MaxLength = 3
        Me.txtLoc.Name = "txtLoc"
        Me.txtLoc.Size = New System.Drawing.Size(32, 20)
        Me.txtLoc.TabIndex = 135
        Me.ToolTip1.SetToolTip(Me.txtLoc, "Clic derecha par consultar localizaciones")
        '
        'CmnLoc
        '
        Me.CmnLoc.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuConLoc})
        '
        'mnuConLoc
        '
        Me.mnuConLoc.Index = 0
        Me.mnuConLoc.Text = "Consulta Localizaciones"
        '
        'lblLoc
        '
        Me.lblLoc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLoc.Location = New System.Drawing.Point(40, 24)
        Me.lblLoc.Name = "lblLoc"
        Me.lblLoc.Size = New System.Drawing.Size(160, 20)
        Me.lblLoc.TabIndex = 136
        Me.lblLoc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lblLoc, "Lugar o localización")
        '
        'txtNombre
        '
        Me.txtNombre.Location = New System.Drawing.Point(61, 87)
        Me.txtNombre.MaxLength = 60
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(403, 20)
        Me.txtNombre.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.txtNombre, "Nombre")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.grdCdx)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(880, 461)
        Me.GroupBox1.TabIndex = 81
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.txtNombre)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.cmbMes)
        Me.GroupBox2.Controls.Add(Me.cmbDia)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.lblCiudad)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.cmbVerif)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.ctxtClaveGrupo)
        Me.GroupBox2.Controls.Add(Me.lblGrupo)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.ctxtClaveEstado)
        Me.GroupBox2.Controls.Add(Me.lblEstado)
        Me.GroupBox2.Controls.Add(Me.ctxtClaveCiudad)
        Me.GroupBox2.Controls.Add(Me.dtpFecha2)
        Me.GroupBox2.Controls.Add(Me.nupMax)
        Me.GroupBox2.Controls.Add(Me.nupMin)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.cmbTipo)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.cmbEdoCivil)
        Me.GroupBox2.Controls.Add(Me.cmbSexo)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.dtpFecha1)
        Me.GroupBox2.Location = New System.Drawing.Point(216, 547)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(672, 117)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'Label21
        '
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label21.Location = New System.Drawing.Point(8, 87)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(53, 20)
        Me.Label21.TabIndex = 147
        Me.Label21.Text = "Nombre"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label17.Location = New System.Drawing.Point(232, 48)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(40, 16)
        Me.Label17.TabIndex = 145
        Me.Label17.Text = "Mes"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label19.Location = New System.Drawing.Point(192, 48)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(40, 16)
        Me.Label19.TabIndex = 144
        Me.Label19.Text = "Dia"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Location = New System.Drawing.Point(472, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(192, 16)
        Me.Label7.TabIndex = 140
        Me.Label7.Text = "Ciudad"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Location = New System.Drawing.Point(184, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 16)
        Me.Label10.TabIndex = 136
        Me.Label10.Text = "Datos verificados"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Location = New System.Drawing.Point(288, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(176, 16)
        Me.Label8.TabIndex = 134
        Me.Label8.Text = "Grupo"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Location = New System.Drawing.Point(472, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(192, 16)
        Me.Label6.TabIndex = 131
        Me.Label6.Text = "Estado"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(8, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 16)
        Me.Label4.TabIndex = 121
        Me.Label4.Text = "Tipo"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Location = New System.Drawing.Point(8, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 16)
        Me.Label5.TabIndex = 115
        Me.Label5.Text = "Rango Edad"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(96, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 16)
        Me.Label2.TabIndex = 114
        Me.Label2.Text = "Estado civil"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(96, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 113
        Me.Label1.Text = "Sexo"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PicLogo
        '
        Me.PicLogo.Location = New System.Drawing.Point(8, 632)
        Me.PicLogo.Name = "PicLogo"
        Me.PicLogo.Size = New System.Drawing.Size(92, 32)
        Me.PicLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicLogo.TabIndex = 138
        Me.PicLogo.TabStop = False
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(56, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 16)
        Me.Label3.TabIndex = 128
        Me.Label3.Text = "Consumos"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblPorc)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.lblSaldo)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.lblRecompensas)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.lblPuntos)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.lblConsumos)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.lblTotal)
        Me.GroupBox3.Location = New System.Drawing.Point(448, 499)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(440, 48)
        Me.GroupBox3.TabIndex = 85
        Me.GroupBox3.TabStop = False
        '
        'Label16
        '
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label16.Location = New System.Drawing.Point(384, 10)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(48, 16)
        Me.Label16.TabIndex = 140
        Me.Label16.Text = "Porc%"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Location = New System.Drawing.Point(8, 10)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(40, 16)
        Me.Label13.TabIndex = 138
        Me.Label13.Text = "Regs"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label14.Location = New System.Drawing.Point(216, 10)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(80, 16)
        Me.Label14.TabIndex = 134
        Me.Label14.Text = "Saldo"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.Location = New System.Drawing.Point(304, 10)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 16)
        Me.Label11.TabIndex = 132
        Me.Label11.Text = "Recompensas"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Location = New System.Drawing.Point(136, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 16)
        Me.Label9.TabIndex = 130
        Me.Label9.Text = "Puntos"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.lblCliente)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.txtClaveVip)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 499)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(416, 48)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        '
        'Label18
        '
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label18.Location = New System.Drawing.Point(136, 8)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(272, 16)
        Me.Label18.TabIndex = 142
        Me.Label18.Text = "Nombre del Cliente Vip"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label15.Location = New System.Drawing.Point(8, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(128, 16)
        Me.Label15.TabIndex = 140
        Me.Label15.Text = "Clave "
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Controls.Add(Me.txtLoc)
        Me.GroupBox5.Controls.Add(Me.lblLoc)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 547)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(208, 48)
        Me.GroupBox5.TabIndex = 139
        Me.GroupBox5.TabStop = False
        '
        'FrmVip_Detalle
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(896, 668)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.tbaPrincipal)
        Me.Controls.Add(Me.PicLogo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmVip_Detalle"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sistema Cliente Frecuente - Detalle"
        CType(Me.grdCdx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupMin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
