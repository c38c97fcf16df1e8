' Shows the first address DNS returns for this host, then stores the Yes or No choice in the
' shared flag 登入判斷 and closes, which lets Form1's load pick its connection string.
Imports System.Net
Public Class 網段
    Dim HostName As String
    Dim IPAdress As IPAddress
    Dim MYIP As String

    <Obsolete>
    Private Sub 網段_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Copyright.Text = "著作權 - 示範團隊所有"
        HostName = Dns.GetHostName()
        IPAdress = Dns.GetHostByName(HostName).AddressList.GetValue(0)
        MYIP = IPAdress.ToString()
        Label6.Text = MYIP
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Yes_bt.Click
        登入判斷 = True
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles No_bt.Click
        登入判斷 = False
        Me.Close()
    End Sub
End Class
