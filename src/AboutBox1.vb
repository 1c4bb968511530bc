''' <summary>
''' About dialog: shows the product name, version, copyright, company and description
''' read from the assembly, and the machine code it is given.
''' </summary>
Public Class AboutBox1

    Private m_strMachineCode As String

    ''' <summary>
    ''' Takes the machine code of this computer to show in the dialog.
    ''' </summary>
    ''' <param name="p_strMachineCode"></param>
    Public Sub New(ByVal p_strMachineCode As String)
        MyBase.New()

        'Call InitializeComponent
        InitializeComponent()

        m_strMachineCode = p_strMachineCode

    End Sub

    Private Sub AboutBox1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = String.Format("About {0}", My.Application.Info.ProductName)
        lblProductName.Text = My.Application.Info.ProductName
        lblVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
        lblCopyright.Text = My.Application.Info.Copyright
        lblCompanyName.Text = My.Application.Info.CompanyName
        txtDescription.Text = My.Application.Info.Description
        txtMachineCode.Text = m_strMachineCode
    End Sub

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.Close()
    End Sub

End Class
