Imports CodeVendor.Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PdfSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PdfSettings))
        Me.Domainspacebetweencharacters = New System.Windows.Forms.DomainUpDown
        Me.lblspacebtweencharector = New System.Windows.Forms.Label
        Me.groupboxgeneral = New CodeVendor.Controls.Grouper
        Me.endpage = New System.Windows.Forms.NumericUpDown
        Me.startpage = New System.Windows.Forms.NumericUpDown
        Me.Lblto = New System.Windows.Forms.Label
        Me.Lblfrom = New System.Windows.Forms.Label
        Me.comboboxforpages = New System.Windows.Forms.ComboBox
        Me.lblPageRange = New System.Windows.Forms.Label
        Me.Domainforzoomin = New System.Windows.Forms.DomainUpDown
        Me.Lbloutput = New System.Windows.Forms.Label
        Me.groupBoxPreference = New CodeVendor.Controls.Grouper
        Me.btnOK = New CodeVendor.Controls.GlassButton
        Me.btnCancel = New CodeVendor.Controls.GlassButton
        Me.groupboxgeneral.SuspendLayout()
        CType(Me.endpage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.startpage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupBoxPreference.SuspendLayout()
        Me.SuspendLayout()
        '
        'Domainspacebetweencharacters
        '
        resources.ApplyResources(Me.Domainspacebetweencharacters, "Domainspacebetweencharacters")
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items1"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items2"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items3"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items4"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items5"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items6"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items7"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items8"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items9"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items10"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items11"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items12"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items13"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items14"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items15"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items16"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items17"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items18"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items19"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items20"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items21"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items22"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items23"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items24"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items25"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items26"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items27"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items28"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items29"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items30"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items31"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items32"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items33"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items34"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items35"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items36"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items37"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items38"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items39"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items40"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items41"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items42"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items43"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items44"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items45"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items46"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items47"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items48"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items49"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items50"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items51"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items52"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items53"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items54"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items55"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items56"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items57"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items58"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items59"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items60"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items61"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items62"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items63"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items64"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items65"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items66"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items67"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items68"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items69"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items70"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items71"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items72"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items73"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items74"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items75"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items76"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items77"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items78"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items79"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items80"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items81"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items82"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items83"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items84"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items85"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items86"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items87"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items88"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items89"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items90"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items91"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items92"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items93"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items94"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items95"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items96"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items97"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items98"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items99"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items100"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items101"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items102"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items103"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items104"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items105"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items106"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items107"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items108"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items109"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items110"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items111"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items112"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items113"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items114"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items115"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items116"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items117"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items118"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items119"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items120"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items121"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items122"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items123"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items124"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items125"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items126"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items127"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items128"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items129"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items130"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items131"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items132"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items133"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items134"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items135"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items136"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items137"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items138"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items139"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items140"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items141"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items142"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items143"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items144"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items145"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items146"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items147"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items148"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items149"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items150"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items151"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items152"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items153"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items154"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items155"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items156"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items157"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items158"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items159"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items160"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items161"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items162"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items163"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items164"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items165"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items166"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items167"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items168"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items169"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items170"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items171"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items172"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items173"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items174"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items175"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items176"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items177"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items178"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items179"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items180"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items181"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items182"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items183"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items184"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items185"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items186"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items187"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items188"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items189"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items190"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items191"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items192"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items193"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items194"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items195"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items196"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items197"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items198"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items199"))
        Me.Domainspacebetweencharacters.Items.Add(resources.GetString("Domainspacebetweencharacters.Items200"))
        Me.Domainspacebetweencharacters.Name = "Domainspacebetweencharacters"
        Me.Domainspacebetweencharacters.ReadOnly = True
        '
        'lblspacebtweencharector
        '
        resources.ApplyResources(Me.lblspacebtweencharector, "lblspacebtweencharector")
        Me.lblspacebtweencharector.BackColor = System.Drawing.Color.Transparent
        Me.lblspacebtweencharector.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblspacebtweencharector.Name = "lblspacebtweencharector"
        '
        'groupboxgeneral
        '
        Me.groupboxgeneral.BackgroundColor = System.Drawing.Color.Transparent
        Me.groupboxgeneral.BackgroundGradientColor = System.Drawing.Color.White
        Me.groupboxgeneral.BackgroundGradientMode = CodeVendor.Controls.Grouper.GroupBoxGradientMode.None
        Me.groupboxgeneral.BorderColor = System.Drawing.Color.Gray
        Me.groupboxgeneral.BorderThickness = 1.0!
        Me.groupboxgeneral.Controls.Add(Me.endpage)
        Me.groupboxgeneral.Controls.Add(Me.startpage)
        Me.groupboxgeneral.Controls.Add(Me.Lblto)
        Me.groupboxgeneral.Controls.Add(Me.Lblfrom)
        Me.groupboxgeneral.Controls.Add(Me.comboboxforpages)
        Me.groupboxgeneral.Controls.Add(Me.lblPageRange)
        Me.groupboxgeneral.CustomGroupBoxColor = System.Drawing.Color.DarkSlateGray
        resources.ApplyResources(Me.groupboxgeneral, "groupboxgeneral")
        Me.groupboxgeneral.ForeColor = System.Drawing.Color.White
        Me.groupboxgeneral.GroupImage = Nothing
        Me.groupboxgeneral.GroupTitle = "General"
        Me.groupboxgeneral.Name = "groupboxgeneral"
        Me.groupboxgeneral.PaintGroupBox = True
        Me.groupboxgeneral.RoundCorners = 10
        Me.groupboxgeneral.ShadowColor = System.Drawing.Color.DarkGray
        Me.groupboxgeneral.ShadowControl = False
        Me.groupboxgeneral.ShadowThickness = 3
        '
        'endpage
        '
        resources.ApplyResources(Me.endpage, "endpage")
        Me.endpage.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.endpage.Name = "endpage"
        '
        'startpage
        '
        resources.ApplyResources(Me.startpage, "startpage")
        Me.startpage.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.startpage.Name = "startpage"
        '
        'Lblto
        '
        resources.ApplyResources(Me.Lblto, "Lblto")
        Me.Lblto.ForeColor = System.Drawing.Color.DarkBlue
        Me.Lblto.Name = "Lblto"
        '
        'Lblfrom
        '
        resources.ApplyResources(Me.Lblfrom, "Lblfrom")
        Me.Lblfrom.BackColor = System.Drawing.Color.Transparent
        Me.Lblfrom.ForeColor = System.Drawing.Color.DarkBlue
        Me.Lblfrom.Name = "Lblfrom"
        '
        'comboboxforpages
        '
        Me.comboboxforpages.BackColor = System.Drawing.Color.White
        Me.comboboxforpages.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.comboboxforpages, "comboboxforpages")
        Me.comboboxforpages.ForeColor = System.Drawing.Color.Black
        Me.comboboxforpages.FormattingEnabled = True
        Me.comboboxforpages.Items.AddRange(New Object() {resources.GetString("comboboxforpages.Items"), resources.GetString("comboboxforpages.Items1")})
        Me.comboboxforpages.Name = "comboboxforpages"
        '
        'lblPageRange
        '
        resources.ApplyResources(Me.lblPageRange, "lblPageRange")
        Me.lblPageRange.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPageRange.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblPageRange.Name = "lblPageRange"
        '
        'Domainforzoomin
        '
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items1"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items2"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items3"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items4"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items5"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items6"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items7"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items8"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items9"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items10"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items11"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items12"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items13"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items14"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items15"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items16"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items17"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items18"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items19"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items20"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items21"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items22"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items23"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items24"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items25"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items26"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items27"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items28"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items29"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items30"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items31"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items32"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items33"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items34"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items35"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items36"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items37"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items38"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items39"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items40"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items41"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items42"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items43"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items44"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items45"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items46"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items47"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items48"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items49"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items50"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items51"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items52"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items53"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items54"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items55"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items56"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items57"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items58"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items59"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items60"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items61"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items62"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items63"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items64"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items65"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items66"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items67"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items68"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items69"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items70"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items71"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items72"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items73"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items74"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items75"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items76"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items77"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items78"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items79"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items80"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items81"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items82"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items83"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items84"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items85"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items86"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items87"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items88"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items89"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items90"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items91"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items92"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items93"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items94"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items95"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items96"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items97"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items98"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items99"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items100"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items101"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items102"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items103"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items104"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items105"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items106"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items107"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items108"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items109"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items110"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items111"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items112"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items113"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items114"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items115"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items116"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items117"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items118"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items119"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items120"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items121"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items122"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items123"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items124"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items125"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items126"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items127"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items128"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items129"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items130"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items131"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items132"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items133"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items134"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items135"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items136"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items137"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items138"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items139"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items140"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items141"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items142"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items143"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items144"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items145"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items146"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items147"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items148"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items149"))
        Me.Domainforzoomin.Items.Add(resources.GetString("Domainforzoomin.Items150"))
        resources.ApplyResources(Me.Domainforzoomin, "Domainforzoomin")
        Me.Domainforzoomin.Name = "Domainforzoomin"
        Me.Domainforzoomin.ReadOnly = True
        Me.Domainforzoomin.Sorted = True
        '
        'Lbloutput
        '
        resources.ApplyResources(Me.Lbloutput, "Lbloutput")
        Me.Lbloutput.ForeColor = System.Drawing.Color.DarkBlue
        Me.Lbloutput.Name = "Lbloutput"
        '
        'groupBoxPreference
        '
        Me.groupBoxPreference.BackgroundColor = System.Drawing.Color.Transparent
        Me.groupBoxPreference.BackgroundGradientColor = System.Drawing.Color.White
        Me.groupBoxPreference.BackgroundGradientMode = CodeVendor.Controls.Grouper.GroupBoxGradientMode.None
        resources.ApplyResources(Me.groupBoxPreference, "groupBoxPreference")
        Me.groupBoxPreference.BorderColor = System.Drawing.Color.Gray
        Me.groupBoxPreference.BorderThickness = 1.0!
        Me.groupBoxPreference.Controls.Add(Me.Domainspacebetweencharacters)
        Me.groupBoxPreference.Controls.Add(Me.lblspacebtweencharector)
        Me.groupBoxPreference.Controls.Add(Me.Domainforzoomin)
        Me.groupBoxPreference.Controls.Add(Me.Lbloutput)
        Me.groupBoxPreference.CustomGroupBoxColor = System.Drawing.Color.DarkSlateGray
        Me.groupBoxPreference.ForeColor = System.Drawing.Color.White
        Me.groupBoxPreference.GroupImage = Nothing
        Me.groupBoxPreference.GroupTitle = "Output Options"
        Me.groupBoxPreference.Name = "groupBoxPreference"
        Me.groupBoxPreference.PaintGroupBox = True
        Me.groupBoxPreference.RoundCorners = 10
        Me.groupBoxPreference.ShadowColor = System.Drawing.Color.DarkGray
        Me.groupBoxPreference.ShadowControl = False
        Me.groupBoxPreference.ShadowThickness = 3
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.DodgerBlue
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.ForeColor = System.Drawing.Color.Black
        Me.btnOK.GlowColor = System.Drawing.Color.Transparent
        Me.btnOK.Image = My.Resources.ok_16x16
        Me.btnOK.InnerBorderColor = System.Drawing.Color.Transparent
        Me.btnOK.Name = "btnOK"
        Me.btnOK.OuterBorderColor = System.Drawing.Color.DodgerBlue
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.DodgerBlue
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.GlowColor = System.Drawing.Color.Transparent
        Me.btnCancel.Image = My.Resources.cancel_16x16
        Me.btnCancel.InnerBorderColor = System.Drawing.Color.Transparent
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.OuterBorderColor = System.Drawing.Color.DodgerBlue
        '
        'PdfSettings
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.groupboxgeneral)
        Me.Controls.Add(Me.groupBoxPreference)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "PdfSettings"
        Me.groupboxgeneral.ResumeLayout(False)
        Me.groupboxgeneral.PerformLayout()
        CType(Me.endpage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.startpage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupBoxPreference.ResumeLayout(False)
        Me.groupBoxPreference.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents groupboxgeneral As Grouper
    Friend WithEvents comboboxforpages As System.Windows.Forms.ComboBox
    Friend WithEvents lblPageRange As System.Windows.Forms.Label
    Friend WithEvents Lblfrom As System.Windows.Forms.Label
    Friend WithEvents Lblto As System.Windows.Forms.Label
    Friend WithEvents btnCancel As CodeVendor.Controls.GlassButton
    Friend WithEvents btnOK As CodeVendor.Controls.GlassButton
    Friend WithEvents lblspacebtweencharector As System.Windows.Forms.Label
    Friend WithEvents Domainspacebetweencharacters As System.Windows.Forms.DomainUpDown
    Friend WithEvents Lbloutput As System.Windows.Forms.Label
    Friend WithEvents Domainforzoomin As System.Windows.Forms.DomainUpDown
    Friend WithEvents endpage As System.Windows.Forms.NumericUpDown
    Friend WithEvents startpage As System.Windows.Forms.NumericUpDown
    Private WithEvents groupBoxPreference As Grouper
End Class
