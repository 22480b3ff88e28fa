<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Attivazione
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
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabelMessage = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ButtonInserisciFile = New System.Windows.Forms.Button()
        Me.ButtonCreaRichiesta = New System.Windows.Forms.Button()
        Me.ButtonRichiestaAttivazione = New System.Windows.Forms.Button()
        Me.LabelCambiDisponibili = New System.Windows.Forms.Label()
        Me.LabelCambiEseguiti = New System.Windows.Forms.Label()
        Me.LabelLicDisponibili = New System.Windows.Forms.Label()
        Me.LabelLicRilasciate = New System.Windows.Forms.Label()
        Me.LabelTipoAttivazione = New System.Windows.Forms.Label()
        Me.LabelStato = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.LabelWait = New System.Windows.Forms.Label()
        Me.LabelCodiceUnivoco = New System.Windows.Forms.Label()
        Me.LabelCodiceProgramma = New System.Windows.Forms.Label()
        Me.LabelEmail = New System.Windows.Forms.Label()
        Me.LabelCodiceFiscale = New System.Windows.Forms.Label()
        Me.LabelPartitaIva = New System.Windows.Forms.Label()
        Me.LabelNazione = New System.Windows.Forms.Label()
        Me.LabelLocalità = New System.Windows.Forms.Label()
        Me.LabelIndirizzo = New System.Windows.Forms.Label()
        Me.LabelIntestazione = New System.Windows.Forms.Label()
        Me.LabelCodiceCliente = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker3 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker4 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker5 = New System.ComponentModel.BackgroundWorker()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemDeleteLicense = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemResetCredentials = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutGsSentryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnlineHelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Gainsboro
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabelMessage})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 475)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(2, 0, 15, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(580, 30)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabelMessage
        '
        Me.ToolStripStatusLabelMessage.Name = "ToolStripStatusLabelMessage"
        Me.ToolStripStatusLabelMessage.Size = New System.Drawing.Size(19, 25)
        Me.ToolStripStatusLabelMessage.Text = "-"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(63, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(185, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Attivazione eseguita:"
        Me.Label1.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ButtonInserisciFile)
        Me.GroupBox1.Controls.Add(Me.ButtonCreaRichiesta)
        Me.GroupBox1.Controls.Add(Me.ButtonRichiestaAttivazione)
        Me.GroupBox1.Controls.Add(Me.LabelCambiDisponibili)
        Me.GroupBox1.Controls.Add(Me.LabelCambiEseguiti)
        Me.GroupBox1.Controls.Add(Me.LabelLicDisponibili)
        Me.GroupBox1.Controls.Add(Me.LabelLicRilasciate)
        Me.GroupBox1.Controls.Add(Me.LabelTipoAttivazione)
        Me.GroupBox1.Controls.Add(Me.LabelStato)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 108)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(544, 342)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Informazioni stato attivazione:"
        Me.GroupBox1.Visible = False
        '
        'ButtonInserisciFile
        '
        Me.ButtonInserisciFile.Enabled = False
        Me.ButtonInserisciFile.Location = New System.Drawing.Point(280, 254)
        Me.ButtonInserisciFile.Name = "ButtonInserisciFile"
        Me.ButtonInserisciFile.Size = New System.Drawing.Size(258, 46)
        Me.ButtonInserisciFile.TabIndex = 5
        Me.ButtonInserisciFile.Text = "Inserisci file licenza"
        Me.ButtonInserisciFile.UseVisualStyleBackColor = True
        '
        'ButtonCreaRichiesta
        '
        Me.ButtonCreaRichiesta.Enabled = False
        Me.ButtonCreaRichiesta.Location = New System.Drawing.Point(12, 254)
        Me.ButtonCreaRichiesta.Name = "ButtonCreaRichiesta"
        Me.ButtonCreaRichiesta.Size = New System.Drawing.Size(262, 46)
        Me.ButtonCreaRichiesta.TabIndex = 5
        Me.ButtonCreaRichiesta.Text = "Genera file richiesta attivazione"
        Me.ButtonCreaRichiesta.UseVisualStyleBackColor = True
        '
        'ButtonRichiestaAttivazione
        '
        Me.ButtonRichiestaAttivazione.Location = New System.Drawing.Point(122, 202)
        Me.ButtonRichiestaAttivazione.Name = "ButtonRichiestaAttivazione"
        Me.ButtonRichiestaAttivazione.Size = New System.Drawing.Size(322, 46)
        Me.ButtonRichiestaAttivazione.TabIndex = 4
        Me.ButtonRichiestaAttivazione.Text = "Procedi alla richiesta di attivazione"
        Me.ButtonRichiestaAttivazione.UseVisualStyleBackColor = True
        '
        'LabelCambiDisponibili
        '
        Me.LabelCambiDisponibili.AutoSize = True
        Me.LabelCambiDisponibili.Location = New System.Drawing.Point(246, 145)
        Me.LabelCambiDisponibili.Name = "LabelCambiDisponibili"
        Me.LabelCambiDisponibili.Size = New System.Drawing.Size(228, 20)
        Me.LabelCambiDisponibili.TabIndex = 2
        Me.LabelCambiDisponibili.Text = "Totale cambi licenza disponibili:"
        '
        'LabelCambiEseguiti
        '
        Me.LabelCambiEseguiti.AutoSize = True
        Me.LabelCambiEseguiti.Location = New System.Drawing.Point(8, 145)
        Me.LabelCambiEseguiti.Name = "LabelCambiEseguiti"
        Me.LabelCambiEseguiti.Size = New System.Drawing.Size(170, 20)
        Me.LabelCambiEseguiti.TabIndex = 2
        Me.LabelCambiEseguiti.Text = "Cambi licenza eseguiti:"
        '
        'LabelLicDisponibili
        '
        Me.LabelLicDisponibili.AutoSize = True
        Me.LabelLicDisponibili.Location = New System.Drawing.Point(246, 112)
        Me.LabelLicDisponibili.Name = "LabelLicDisponibili"
        Me.LabelLicDisponibili.Size = New System.Drawing.Size(140, 20)
        Me.LabelLicDisponibili.TabIndex = 2
        Me.LabelLicDisponibili.Text = "Licenze disponibili:"
        '
        'LabelLicRilasciate
        '
        Me.LabelLicRilasciate.AutoSize = True
        Me.LabelLicRilasciate.Location = New System.Drawing.Point(8, 112)
        Me.LabelLicRilasciate.Name = "LabelLicRilasciate"
        Me.LabelLicRilasciate.Size = New System.Drawing.Size(134, 20)
        Me.LabelLicRilasciate.TabIndex = 2
        Me.LabelLicRilasciate.Text = "Licenze rilasciate:"
        '
        'LabelTipoAttivazione
        '
        Me.LabelTipoAttivazione.AutoSize = True
        Me.LabelTipoAttivazione.Location = New System.Drawing.Point(8, 82)
        Me.LabelTipoAttivazione.Name = "LabelTipoAttivazione"
        Me.LabelTipoAttivazione.Size = New System.Drawing.Size(39, 20)
        Me.LabelTipoAttivazione.TabIndex = 1
        Me.LabelTipoAttivazione.Text = "Tipo"
        '
        'LabelStato
        '
        Me.LabelStato.ForeColor = System.Drawing.Color.Firebrick
        Me.LabelStato.Location = New System.Drawing.Point(8, 25)
        Me.LabelStato.Name = "LabelStato"
        Me.LabelStato.Size = New System.Drawing.Size(414, 48)
        Me.LabelStato.TabIndex = 0
        Me.LabelStato.Text = "Messaggio:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.LabelWait)
        Me.GroupBox2.Controls.Add(Me.LabelCodiceUnivoco)
        Me.GroupBox2.Controls.Add(Me.LabelCodiceProgramma)
        Me.GroupBox2.Controls.Add(Me.LabelEmail)
        Me.GroupBox2.Controls.Add(Me.LabelCodiceFiscale)
        Me.GroupBox2.Controls.Add(Me.LabelPartitaIva)
        Me.GroupBox2.Controls.Add(Me.LabelNazione)
        Me.GroupBox2.Controls.Add(Me.LabelLocalità)
        Me.GroupBox2.Controls.Add(Me.LabelIndirizzo)
        Me.GroupBox2.Controls.Add(Me.LabelIntestazione)
        Me.GroupBox2.Controls.Add(Me.LabelCodiceCliente)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(15, 108)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(546, 342)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Dati licenza:"
        Me.GroupBox2.Visible = False
        '
        'LabelWait
        '
        Me.LabelWait.AutoSize = True
        Me.LabelWait.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelWait.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelWait.Location = New System.Drawing.Point(144, 137)
        Me.LabelWait.Name = "LabelWait"
        Me.LabelWait.Size = New System.Drawing.Size(250, 37)
        Me.LabelWait.TabIndex = 10
        Me.LabelWait.Text = "ATTENDERE..."
        '
        'LabelCodiceUnivoco
        '
        Me.LabelCodiceUnivoco.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LabelCodiceUnivoco.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCodiceUnivoco.ForeColor = System.Drawing.Color.DarkBlue
        Me.LabelCodiceUnivoco.Location = New System.Drawing.Point(88, 311)
        Me.LabelCodiceUnivoco.Name = "LabelCodiceUnivoco"
        Me.LabelCodiceUnivoco.Size = New System.Drawing.Size(375, 22)
        Me.LabelCodiceUnivoco.TabIndex = 1
        Me.LabelCodiceUnivoco.Text = "-"
        Me.LabelCodiceUnivoco.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelCodiceProgramma
        '
        Me.LabelCodiceProgramma.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCodiceProgramma.Location = New System.Drawing.Point(482, 31)
        Me.LabelCodiceProgramma.Name = "LabelCodiceProgramma"
        Me.LabelCodiceProgramma.Size = New System.Drawing.Size(58, 22)
        Me.LabelCodiceProgramma.TabIndex = 1
        Me.LabelCodiceProgramma.Text = "-"
        Me.LabelCodiceProgramma.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelEmail
        '
        Me.LabelEmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelEmail.Location = New System.Drawing.Point(270, 246)
        Me.LabelEmail.Name = "LabelEmail"
        Me.LabelEmail.Size = New System.Drawing.Size(270, 22)
        Me.LabelEmail.TabIndex = 1
        Me.LabelEmail.Text = "-"
        Me.LabelEmail.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelCodiceFiscale
        '
        Me.LabelCodiceFiscale.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCodiceFiscale.Location = New System.Drawing.Point(270, 215)
        Me.LabelCodiceFiscale.Name = "LabelCodiceFiscale"
        Me.LabelCodiceFiscale.Size = New System.Drawing.Size(270, 22)
        Me.LabelCodiceFiscale.TabIndex = 1
        Me.LabelCodiceFiscale.Text = "-"
        Me.LabelCodiceFiscale.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelPartitaIva
        '
        Me.LabelPartitaIva.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelPartitaIva.Location = New System.Drawing.Point(270, 185)
        Me.LabelPartitaIva.Name = "LabelPartitaIva"
        Me.LabelPartitaIva.Size = New System.Drawing.Size(270, 22)
        Me.LabelPartitaIva.TabIndex = 1
        Me.LabelPartitaIva.Text = "-"
        Me.LabelPartitaIva.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelNazione
        '
        Me.LabelNazione.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelNazione.Location = New System.Drawing.Point(270, 154)
        Me.LabelNazione.Name = "LabelNazione"
        Me.LabelNazione.Size = New System.Drawing.Size(270, 22)
        Me.LabelNazione.TabIndex = 1
        Me.LabelNazione.Text = "-"
        Me.LabelNazione.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelLocalità
        '
        Me.LabelLocalità.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelLocalità.Location = New System.Drawing.Point(270, 123)
        Me.LabelLocalità.Name = "LabelLocalità"
        Me.LabelLocalità.Size = New System.Drawing.Size(270, 22)
        Me.LabelLocalità.TabIndex = 1
        Me.LabelLocalità.Text = "-"
        Me.LabelLocalità.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelIndirizzo
        '
        Me.LabelIndirizzo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelIndirizzo.Location = New System.Drawing.Point(270, 92)
        Me.LabelIndirizzo.Name = "LabelIndirizzo"
        Me.LabelIndirizzo.Size = New System.Drawing.Size(270, 22)
        Me.LabelIndirizzo.TabIndex = 1
        Me.LabelIndirizzo.Text = "-"
        Me.LabelIndirizzo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelIntestazione
        '
        Me.LabelIntestazione.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelIntestazione.Location = New System.Drawing.Point(270, 62)
        Me.LabelIntestazione.Name = "LabelIntestazione"
        Me.LabelIntestazione.Size = New System.Drawing.Size(270, 22)
        Me.LabelIntestazione.TabIndex = 1
        Me.LabelIntestazione.Text = "-"
        Me.LabelIntestazione.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelCodiceCliente
        '
        Me.LabelCodiceCliente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCodiceCliente.Location = New System.Drawing.Point(186, 31)
        Me.LabelCodiceCliente.Name = "LabelCodiceCliente"
        Me.LabelCodiceCliente.Size = New System.Drawing.Size(78, 22)
        Me.LabelCodiceCliente.TabIndex = 1
        Me.LabelCodiceCliente.Text = "-"
        Me.LabelCodiceCliente.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 282)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(247, 20)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Codice identificativo del software::"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(298, 31)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(115, 20)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "ID programma:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 246)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 20)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "E-mail:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 215)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(116, 20)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Codice Fiscale:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 185)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 20)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Partita IVA:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 154)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 20)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Nazione:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 123)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 20)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Località:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 92)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 20)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Indirizzo:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 20)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Intestazione:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Codice cliente:"
        '
        'BackgroundWorker1
        '
        '
        'BackgroundWorker2
        '
        '
        'BackgroundWorker3
        '
        '
        'BackgroundWorker4
        '
        '
        'BackgroundWorker5
        '
        Me.BackgroundWorker5.WorkerSupportsCancellation = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ToolStripMenuItem2})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(6, 3, 0, 3)
        Me.MenuStrip1.Size = New System.Drawing.Size(580, 35)
        Me.MenuStrip1.TabIndex = 12
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.ToolStripMenuItem1, Me.ToolStripMenuItemDeleteLicense, Me.ToolStripMenuItemResetCredentials, Me.ToolStripSeparator1, Me.AboutGsSentryToolStripMenuItem, Me.CloseToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(50, 29)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(285, 30)
        Me.ToolStripMenuItem3.Text = "Impostazioni avanzate..."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(285, 30)
        Me.ToolStripMenuItem1.Text = "Rescan"
        Me.ToolStripMenuItem1.Visible = False
        '
        'ToolStripMenuItemDeleteLicense
        '
        Me.ToolStripMenuItemDeleteLicense.Name = "ToolStripMenuItemDeleteLicense"
        Me.ToolStripMenuItemDeleteLicense.Size = New System.Drawing.Size(285, 30)
        Me.ToolStripMenuItemDeleteLicense.Text = "Unregister application..."
        '
        'ToolStripMenuItemResetCredentials
        '
        Me.ToolStripMenuItemResetCredentials.Name = "ToolStripMenuItemResetCredentials"
        Me.ToolStripMenuItemResetCredentials.Size = New System.Drawing.Size(285, 30)
        Me.ToolStripMenuItemResetCredentials.Text = "Reset credentials..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(282, 6)
        '
        'AboutGsSentryToolStripMenuItem
        '
        Me.AboutGsSentryToolStripMenuItem.Name = "AboutGsSentryToolStripMenuItem"
        Me.AboutGsSentryToolStripMenuItem.Size = New System.Drawing.Size(285, 30)
        Me.AboutGsSentryToolStripMenuItem.Text = "About weldeVel"
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(285, 30)
        Me.CloseToolStripMenuItem.Text = "Close"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OnlineHelpToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(32, 29)
        Me.ToolStripMenuItem2.Text = "?"
        '
        'OnlineHelpToolStripMenuItem
        '
        Me.OnlineHelpToolStripMenuItem.Name = "OnlineHelpToolStripMenuItem"
        Me.OnlineHelpToolStripMenuItem.Size = New System.Drawing.Size(196, 30)
        Me.OnlineHelpToolStripMenuItem.Text = "On-line Help"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(15, 43)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(42, 40)
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'Attivazione
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(580, 505)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Attivazione"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Product Activation"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelStato As System.Windows.Forms.Label
    Friend WithEvents LabelTipoAttivazione As System.Windows.Forms.Label
    Friend WithEvents LabelLicDisponibili As System.Windows.Forms.Label
    Friend WithEvents LabelLicRilasciate As System.Windows.Forms.Label
    Friend WithEvents LabelCambiDisponibili As System.Windows.Forms.Label
    Friend WithEvents LabelCambiEseguiti As System.Windows.Forms.Label
    Friend WithEvents ButtonRichiestaAttivazione As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelCodiceCliente As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LabelIntestazione As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LabelIndirizzo As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LabelNazione As System.Windows.Forms.Label
    Friend WithEvents LabelLocalità As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LabelPartitaIva As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LabelCodiceFiscale As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LabelCodiceProgramma As System.Windows.Forms.Label
    Friend WithEvents LabelEmail As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LabelCodiceUnivoco As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ButtonInserisciFile As System.Windows.Forms.Button
    Friend WithEvents ButtonCreaRichiesta As System.Windows.Forms.Button
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker2 As System.ComponentModel.BackgroundWorker
    Friend WithEvents LabelWait As System.Windows.Forms.Label
    Friend WithEvents BackgroundWorker3 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker4 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker5 As System.ComponentModel.BackgroundWorker
    Friend WithEvents ToolStripStatusLabelMessage As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutGsSentryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnlineHelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemDeleteLicense As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItemResetCredentials As System.Windows.Forms.ToolStripMenuItem
End Class
