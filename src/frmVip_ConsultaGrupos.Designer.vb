Partial Class frmVip_ConsultaGrupos
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    Friend WithEvents PicLogo As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents imlToolBar As System.Windows.Forms.ImageList
    Friend WithEvents Imprimir As System.Windows.Forms.ToolBarButton
    Friend WithEvents Insertar As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbaPrincipal As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents grdGrupo As System.Windows.Forms.DataGrid
    Friend WithEvents Clave As PriviLia.DataGridTextBoxColumnNoActiveCell
    Friend WithEvents Grupo As PriviLia.DataGridTextBoxColumnNoActiveCell
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVip_ConsultaGrupos))
        Me.PicLogo = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton()
        Me.imlToolBar = New System.Windows.Forms.ImageList(Me.components)
        Me.Imprimir = New System.Windows.Forms.ToolBarButton()
        Me.Insertar = New System.Windows.Forms.ToolBarButton()
        Me.tbaPrincipal = New System.Windows.Forms.ToolBar()
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.grdGrupo = New System.Windows.Forms.DataGrid()
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle()
        Me.Clave = New PriviLia.DataGridTextBoxColumnNoActiveCell()
        Me.Grupo = New PriviLia.DataGridTextBoxColumnNoActiveCell()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.grdGrupo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PicLogo
        '
        Me.PicLogo.Location = New System.Drawing.Point(8, 624)
        Me.PicLogo.Name = "PicLogo"
        Me.PicLogo.Size = New System.Drawing.Size(92, 32)
        Me.PicLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicLogo.TabIndex = 58
        Me.PicLogo.TabStop = False
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'imlToolBar
        '
        Me.imlToolBar.ImageStream = CType(resources.GetObject("imlToolBar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlToolBar.TransparentColor = System.Drawing.Color.Transparent
        Me.imlToolBar.Images.SetKeyName(0, "")
        Me.imlToolBar.Images.SetKeyName(1, "")
        Me.imlToolBar.Images.SetKeyName(2, "")
        '
        'Imprimir
        '
        Me.Imprimir.ImageIndex = 1
        Me.Imprimir.Name = "Imprimir"
        Me.Imprimir.ToolTipText = "Imprimir"
        '
        'Insertar
        '
        Me.Insertar.ImageIndex = 2
        Me.Insertar.Name = "Insertar"
        Me.Insertar.ToolTipText = "Insertar"
        '
        'tbaPrincipal
        '
        Me.tbaPrincipal.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton3, Me.Insertar, Me.ToolBarButton2, Me.Imprimir})
        Me.tbaPrincipal.DropDownArrows = True
        Me.tbaPrincipal.ImageList = Me.imlToolBar
        Me.tbaPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tbaPrincipal.Name = "tbaPrincipal"
        Me.tbaPrincipal.ShowToolTips = True
        Me.tbaPrincipal.Size = New System.Drawing.Size(368, 28)
        Me.tbaPrincipal.TabIndex = 59
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.grdGrupo)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(352, 586)
        Me.GroupBox1.TabIndex = 57
        Me.GroupBox1.TabStop = False
        '
        'grdGrupo
        '
        Me.grdGrupo.CaptionForeColor = System.Drawing.Color.White
        Me.grdGrupo.DataMember = ""
        Me.grdGrupo.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grdGrupo.Location = New System.Drawing.Point(8, 16)
        Me.grdGrupo.Name = "grdGrupo"
        Me.grdGrupo.ReadOnly = True
        Me.grdGrupo.Size = New System.Drawing.Size(336, 564)
        Me.grdGrupo.TabIndex = 0
        Me.grdGrupo.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.DataGrid = Me.grdGrupo
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.Clave, Me.Grupo})
        Me.DataGridTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle1.MappingName = "grdGrupo"
        Me.DataGridTableStyle1.ReadOnly = True
        '
        'Clave
        '
        Me.Clave.Format = ""
        Me.Clave.FormatInfo = Nothing
        Me.Clave.HeaderText = "Clave"
        Me.Clave.MappingName = "VipGrupo_ClaveGrupo"
        Me.Clave.NullText = ""
        Me.Clave.ReadOnly = True
        Me.Clave.Width = 40
        '
        'Grupo
        '
        Me.Grupo.Format = ""
        Me.Grupo.FormatInfo = Nothing
        Me.Grupo.HeaderText = "              Grupo"
        Me.Grupo.MappingName = "VipGrupo_Grupo"
        Me.Grupo.NullText = ""
        Me.Grupo.ReadOnly = True
        Me.Grupo.Width = 240
        '
        'frmVip_ConsultaGrupos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(368, 668)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PicLogo)
        Me.Controls.Add(Me.tbaPrincipal)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVip_ConsultaGrupos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sistema Cliente Frecuente - Catálogo de grupos"
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.grdGrupo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
