<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVip_Parametros
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkIva As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ctxtIva As ControlTextBoxDecimal.clase_TextBoxDecimal
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PicLogo As System.Windows.Forms.PictureBox
    Friend WithEvents Grabar As System.Windows.Forms.ToolBarButton
    Friend WithEvents imlToolBar As System.Windows.Forms.ImageList
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbaPrincipal As System.Windows.Forms.ToolBar
    Friend WithEvents ctxtRewCargo As ControlTextBoxEntero.clase_TextBoxEntero
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ctxtPuntos1 As ControlTextBoxEntero.clase_TextBoxEntero
    Friend WithEvents ctxtPuntos5 As ControlTextBoxEntero.clase_TextBoxEntero
    Friend WithEvents ctxtRewAbono5 As ControlTextBoxEntero.clase_TextBoxEntero
    Friend WithEvents ctxtRewAbono1 As ControlTextBoxEntero.clase_TextBoxEntero
    Friend WithEvents ctxtPuntos4 As ControlTextBoxEntero.clase_TextBoxEntero
    Friend WithEvents ctxtRewAbono4 As ControlTextBoxEntero.clase_TextBoxEntero
    Friend WithEvents ctxtPuntos3 As ControlTextBoxEntero.clase_TextBoxEntero
    Friend WithEvents ctxtRewAbono3 As ControlTextBoxEntero.clase_TextBoxEntero
    Friend WithEvents ctxtPuntos2 As ControlTextBoxEntero.clase_TextBoxEntero
    Friend WithEvents ctxtRewAbono2 As ControlTextBoxEntero.clase_TextBoxEntero

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVip_Parametros))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ctxtRewCargo = New ControlTextBoxEntero.clase_TextBoxEntero()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ctxtPuntos1 = New ControlTextBoxEntero.clase_TextBoxEntero()
        Me.ctxtPuntos5 = New ControlTextBoxEntero.clase_TextBoxEntero()
        Me.ctxtRewAbono5 = New ControlTextBoxEntero.clase_TextBoxEntero()
        Me.ctxtRewAbono1 = New ControlTextBoxEntero.clase_TextBoxEntero()
        Me.ctxtPuntos4 = New ControlTextBoxEntero.clase_TextBoxEntero()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ctxtRewAbono4 = New ControlTextBoxEntero.clase_TextBoxEntero()
        Me.ctxtPuntos3 = New ControlTextBoxEntero.clase_TextBoxEntero()
        Me.ctxtRewAbono3 = New ControlTextBoxEntero.clase_TextBoxEntero()
        Me.ctxtPuntos2 = New ControlTextBoxEntero.clase_TextBoxEntero()
        Me.ctxtRewAbono2 = New ControlTextBoxEntero.clase_TextBoxEntero()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkIva = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ctxtIva = New ControlTextBoxDecimal.clase_TextBoxDecimal()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PicLogo = New System.Windows.Forms.PictureBox()
        Me.Grabar = New System.Windows.Forms.ToolBarButton()
        Me.imlToolBar = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton()
        Me.tbaPrincipal = New System.Windows.Forms.ToolBar()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(384, 232)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.ctxtRewCargo)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 40)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(120, 80)
        Me.GroupBox4.TabIndex = 45
        Me.GroupBox4.TabStop = False
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Location = New System.Drawing.Point(8, 32)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 16)
        Me.Label12.TabIndex = 41
        Me.Label12.Text = "Plu"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ctxtRewCargo
        '
        Me.ctxtRewCargo.Location = New System.Drawing.Point(8, 48)
        Me.ctxtRewCargo.MaxLength = 5
        Me.ctxtRewCargo.Name = "ctxtRewCargo"
        Me.ctxtRewCargo.Size = New System.Drawing.Size(40, 20)
        Me.ctxtRewCargo.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.ctxtRewCargo, "Plu para registrar consumo")
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 16)
        Me.Label7.TabIndex = 44
        Me.Label7.Text = "REGISTRO"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.ctxtPuntos1)
        Me.GroupBox3.Controls.Add(Me.ctxtPuntos5)
        Me.GroupBox3.Controls.Add(Me.ctxtRewAbono5)
        Me.GroupBox3.Controls.Add(Me.ctxtRewAbono1)
        Me.GroupBox3.Controls.Add(Me.ctxtPuntos4)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.ctxtRewAbono4)
        Me.GroupBox3.Controls.Add(Me.ctxtPuntos3)
        Me.GroupBox3.Controls.Add(Me.ctxtRewAbono3)
        Me.GroupBox3.Controls.Add(Me.ctxtPuntos2)
        Me.GroupBox3.Controls.Add(Me.ctxtRewAbono2)
        Me.GroupBox3.Location = New System.Drawing.Point(136, 40)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(120, 176)
        Me.GroupBox3.TabIndex = 43
        Me.GroupBox3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox3, "Tabla de Plus y Puntos de recompensa")
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Location = New System.Drawing.Point(8, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 16)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "Plu"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(56, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "Puntos = 1000 = 10.00%"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ctxtPuntos1
        '
        Me.ctxtPuntos1.Location = New System.Drawing.Point(56, 48)
        Me.ctxtPuntos1.MaxLength = 10
        Me.ctxtPuntos1.Name = "ctxtPuntos1"
        Me.ctxtPuntos1.Size = New System.Drawing.Size(56, 20)
        Me.ctxtPuntos1.TabIndex = 26
        Me.ctxtPuntos1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ctxtPuntos1, "Puntos = 1000 = 10.00%")
        '
        'ctxtPuntos5
        '
        Me.ctxtPuntos5.Location = New System.Drawing.Point(56, 144)
        Me.ctxtPuntos5.MaxLength = 10
        Me.ctxtPuntos5.Name = "ctxtPuntos5"
        Me.ctxtPuntos5.Size = New System.Drawing.Size(56, 20)
        Me.ctxtPuntos5.TabIndex = 40
        Me.ctxtPuntos5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ctxtPuntos5, "Puntos = 1000 = 10.00%")
        '
        'ctxtRewAbono5
        '
        Me.ctxtRewAbono5.Location = New System.Drawing.Point(8, 144)
        Me.ctxtRewAbono5.MaxLength = 5
        Me.ctxtRewAbono5.Name = "ctxtRewAbono5"
        Me.ctxtRewAbono5.Size = New System.Drawing.Size(40, 20)
        Me.ctxtRewAbono5.TabIndex = 38
        Me.ToolTip1.SetToolTip(Me.ctxtRewAbono5, "Plu para pago de  recompensa")
        '
        'ctxtRewAbono1
        '
        Me.ctxtRewAbono1.Location = New System.Drawing.Point(8, 48)
        Me.ctxtRewAbono1.MaxLength = 5
        Me.ctxtRewAbono1.Name = "ctxtRewAbono1"
        Me.ctxtRewAbono1.Size = New System.Drawing.Size(40, 20)
        Me.ctxtRewAbono1.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.ctxtRewAbono1, "Plu para pago de  recompensa")
        '
        'ctxtPuntos4
        '
        Me.ctxtPuntos4.Location = New System.Drawing.Point(56, 120)
        Me.ctxtPuntos4.MaxLength = 10
        Me.ctxtPuntos4.Name = "ctxtPuntos4"
        Me.ctxtPuntos4.Size = New System.Drawing.Size(56, 20)
        Me.ctxtPuntos4.TabIndex = 37
        Me.ctxtPuntos4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ctxtPuntos4, "Puntos = 1000 = 10.00%")
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(8, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(104, 16)
        Me.Label13.TabIndex = 42
        Me.Label13.Text = "PAGOS"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ctxtRewAbono4
        '
        Me.ctxtRewAbono4.Location = New System.Drawing.Point(8, 120)
        Me.ctxtRewAbono4.MaxLength = 5
        Me.ctxtRewAbono4.Name = "ctxtRewAbono4"
        Me.ctxtRewAbono4.Size = New System.Drawing.Size(40, 20)
        Me.ctxtRewAbono4.TabIndex = 35
        Me.ToolTip1.SetToolTip(Me.ctxtRewAbono4, "Plu para pago de  recompensa")
        '
        'ctxtPuntos3
        '
        Me.ctxtPuntos3.Location = New System.Drawing.Point(56, 96)
        Me.ctxtPuntos3.MaxLength = 10
        Me.ctxtPuntos3.Name = "ctxtPuntos3"
        Me.ctxtPuntos3.Size = New System.Drawing.Size(56, 20)
        Me.ctxtPuntos3.TabIndex = 34
        Me.ctxtPuntos3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ctxtPuntos3, "Puntos = 1000 = 10.00%")
        '
        'ctxtRewAbono3
        '
        Me.ctxtRewAbono3.Location = New System.Drawing.Point(8, 96)
        Me.ctxtRewAbono3.MaxLength = 5
        Me.ctxtRewAbono3.Name = "ctxtRewAbono3"
        Me.ctxtRewAbono3.Size = New System.Drawing.Size(40, 20)
        Me.ctxtRewAbono3.TabIndex = 32
        Me.ToolTip1.SetToolTip(Me.ctxtRewAbono3, "Plu para pago de  recompensa")
        '
        'ctxtPuntos2
        '
        Me.ctxtPuntos2.Location = New System.Drawing.Point(56, 72)
        Me.ctxtPuntos2.MaxLength = 10
        Me.ctxtPuntos2.Name = "ctxtPuntos2"
        Me.ctxtPuntos2.Size = New System.Drawing.Size(56, 20)
        Me.ctxtPuntos2.TabIndex = 31
        Me.ctxtPuntos2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ctxtPuntos2, "Puntos = 1000 = 10.00%")
        '
        'ctxtRewAbono2
        '
        Me.ctxtRewAbono2.Location = New System.Drawing.Point(8, 72)
        Me.ctxtRewAbono2.MaxLength = 5
        Me.ctxtRewAbono2.Name = "ctxtRewAbono2"
        Me.ctxtRewAbono2.Size = New System.Drawing.Size(40, 20)
        Me.ctxtRewAbono2.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.ctxtRewAbono2, "Plu para pago de  recompensa")
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(248, 16)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Definir Plus de Recompensa"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkIva)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.ctxtIva)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(264, 144)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(112, 72)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'chkIva
        '
        Me.chkIva.Location = New System.Drawing.Point(8, 16)
        Me.chkIva.Name = "chkIva"
        Me.chkIva.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkIva.Size = New System.Drawing.Size(80, 24)
        Me.chkIva.TabIndex = 4
        Me.chkIva.Text = "Iva incluido"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 16)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "Iva"
        '
        'ctxtIva
        '
        Me.ctxtIva.Location = New System.Drawing.Point(40, 40)
        Me.ctxtIva.MaxLength = 7
        Me.ctxtIva.Name = "ctxtIva"
        Me.ctxtIva.Size = New System.Drawing.Size(48, 20)
        Me.ctxtIva.TabIndex = 5
        Me.ctxtIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ctxtIva, "Porcentaje de iva")
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(88, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 16)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "%"
        '
        'PicLogo
        '
        Me.PicLogo.Location = New System.Drawing.Point(8, 272)
        Me.PicLogo.Name = "PicLogo"
        Me.PicLogo.Size = New System.Drawing.Size(96, 32)
        Me.PicLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicLogo.TabIndex = 40
        Me.PicLogo.TabStop = False
        '
        'Grabar
        '
        Me.Grabar.ImageIndex = 2
        Me.Grabar.Name = "Grabar"
        Me.Grabar.ToolTipText = "Grabar"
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
        'ToolBarButton1
        '
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbaPrincipal
        '
        Me.tbaPrincipal.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.Grabar})
        Me.tbaPrincipal.DropDownArrows = True
        Me.tbaPrincipal.ImageList = Me.imlToolBar
        Me.tbaPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tbaPrincipal.Name = "tbaPrincipal"
        Me.tbaPrincipal.ShowToolTips = True
        Me.tbaPrincipal.Size = New System.Drawing.Size(398, 28)
        Me.tbaPrincipal.TabIndex = 39
        '
        'frmVip_Parametros
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(398, 308)
        Me.Controls.Add(Me.PicLogo)
        Me.Controls.Add(Me.tbaPrincipal)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVip_Parametros"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sistema Cliente Frecuente - Parámetros"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
