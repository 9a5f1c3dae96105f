' Lets the user pick one of several store pages in ComboBox1 and open it in the default browser,
' or cancel the dialog. The Load handler applies the theme, fills strSites and selects the first
' combo entry. btnConfirm then uses the combo box's selected index to index into strSites, so the
' order of the URLs must match the order of the combo items.
Imports MaterialSkin

Public Class frmPremiumBuyCompany
    ''' <summary>
    ''' Store URLs whose positions line up with ComboBox1's items; filled once during Load.
    ''' </summary>
    Dim strSites As New List(Of String)
    Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Private Sub AddSites()
        strSites.Add("http://www.reseller.example/webapp/wcs/stores/servlet/TopCategoriesDisplay?shopLink=HIN00035&storeId=10301&catalogId=11751&langId=-1")
        strSites.Add("http://www.reseller.example/webapp/wcs/stores/servlet/TopCategoriesDisplay?shopLink=EUS00035&storeId=10301&catalogId=11751&langId=-1")
        strSites.Add("http://www.reseller.example/webapp/wcs/stores/servlet/TopCategoriesDisplay?shopLink=FRE00035&storeId=10301&catalogId=11751&langId=-1")
        strSites.Add("http://www.reseller.example/webapp/wcs/stores/servlet/TopCategoriesDisplay?shopLink=BEL00035&storeId=10301&catalogId=11751&langId=-1")
        strSites.Add("http://www.reseller.example/webapp/wcs/stores/servlet/TopCategoriesDisplay?shopLink=DUT00035&storeId=10301&catalogId=11751&langId=-1")
    End Sub
    Private Sub frmPremiumBuyCompany_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Form.CheckForIllegalCrossThreadCalls = False
        SetTheme()
        AddSites()
        ' Starting at index 0 means confirming without making a choice opens the first site.
        ComboBox1.SelectedIndex = 0
        AppState.Mailer.eMail("errors@vendor.example", "Buy Premium Accessed", String.Empty)
    End Sub
    Private Sub SetTheme()
        Me.Icon = My.Resources.AppIcon
        ' Theme values 0 and 2 give the dark skin, and any other value gives the light skin.
        If My.Settings.Theme = 0 Or My.Settings.Theme = 2 Then
            Dim skinManager As MaterialSkinManager = MaterialSkinManager.Instance
            skinManager.AddFormToManage(Me)
            skinManager.Theme = MaterialSkinManager.Themes.DARK
        Else
            Dim skinManager As MaterialSkinManager = MaterialSkinManager.Instance
            skinManager.AddFormToManage(Me)
            skinManager.Theme = MaterialSkinManager.Themes.LIGHT
        End If
    End Sub
    Private Sub MaterialFlatButton1_Click(sender As Object, e As EventArgs) Handles MaterialFlatButton1.Click
        DialogHelper.ShowMessage(Me, "Info:", String.Empty, True, Nothing)
        Process.Start("http://www.reseller.example/webapp/wcs/stores/servlet/NewsDisplay?langId=-1&storeId=10301")
    End Sub
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub btnConfirm_Click(sender As Object, e As EventArgs) Handles btnConfirm.Click
        Dim idx As Integer = ComboBox1.SelectedIndex
        ' This throws if the index is -1 or points past the five URLs added, for example when
        ' ComboBox1 has more items than strSites.
        Dim url As String = strSites(idx)
        Process.Start(url)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
