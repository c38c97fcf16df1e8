' Collects this machine's network adapter MAC and first disk details through WMI, then records
' them in table 系統綁定電腦資訊 unless a row with the same disk values already exists. On load it first
' shows 網段 modally; the flag that dialog sets picks which named connection string, "正式" or "測試",
' is copied into ConString. The module 全域變數 holds one shared SqlConnection, SqlCommand and reader,
' so every query reuses them, closing and reopening the connection around each step. Registration
' reads the text boxes, so the info button must fill them first.
Imports System.Data.SqlClient
Imports System.Management

Public Class Form1
    ReadOnly ds As New DataSet()

    Private Sub YD_REG_SYS_Load(sender As Object, e As EventArgs) Handles Me.Load
        網段.ShowDialog()

        ' ShowDialog blocks until 網段 closes, so the flag is set here; if the dialog closes without
        ' either button, it keeps its default False and the test string is used.
        If 登入判斷 = True Then
            SQL_連線字串_正式()          '資料庫位置
        ElseIf 登入判斷 = False Then
            SQL_連線字串_測試()         '資料庫位置
        End If

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles 取得本地電腦訊息_bt.Click
        Dim managerSearcher As New ManagementObjectSearcher("SELECT * FROM Win32_NetworkAdapterConfiguration")
        Dim managerObjcol As ManagementObjectCollection = managerSearcher.Get()
        Dim local As ManagementObject
        For Each local In managerObjcol
            ' Each IP-enabled adapter overwrites the box, so the last one enumerated wins.
            If CBool(local("IPEnabled")) = True Then
                MAC碼_tb.Text = CStr(local("MACAddress"))
            End If
        Next

        Dim Sen As New ManagementObjectSearcher("SELECT * FROM Win32_DiskDrive")
        Dim Ret As ManagementObjectCollection = Sen.Get()
        Dim Wmi As ManagementObject
        ' Only the first disk is read because of Exit For; the box 硬碟ID_tb receives the disk's
        ' size value.
        For Each Wmi In Ret
            硬碟ID_tb.Text = CStr(Wmi("size"))
            硬碟序列_tb.Text = CStr(Wmi("serialnumber"))
            磁盘型態_tb.Text = CStr(Wmi("Model"))
            Exit For
        Next

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles 電腦註冊_bt.Click

        ' Closing first resets a connection left open by an earlier click, so the State check
        ' always reopens it with the current ConString.
        conn.Close()
        If (conn.State = ConnectionState.Closed) Then
            conn.ConnectionString = ConString
            conn.Open()
        End If
        ' The MAC is not part of the match, so the same disk under a different adapter counts as
        ' already bound; any % or _ in the values acts as a LIKE wildcard.
        SQL1 = "SELECT MAC碼 FROM 系統綁定電腦資訊 
                WHERE  硬碟ID LIKE @DiskId AND 硬碟序列 LIKE @DiskSerial AND 磁盘型態 LIKE @DiskModel"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@DiskId", 硬碟ID_tb.Text)
        cmd.Parameters.AddWithValue("@DiskSerial", 硬碟序列_tb.Text)
        cmd.Parameters.AddWithValue("@DiskModel", 磁盘型態_tb.Text)
        cmd.CommandText = SQL1
        cmd.Connection = conn
        dr = cmd.ExecuteReader
        If dr.Read = True Then
            conn.Close()
            MsgBox("該電腦以綁定過")
            Exit Sub
        Else
            ' The reader from the check is still open on this connection, so it is closed and
            ' reopened before the insert runs.
            conn.Close()
            If (conn.State = ConnectionState.Closed) Then
                conn.ConnectionString = ConString
                conn.Open()
            End If

            SQL1 = "INSERT INTO 系統綁定電腦資訊 (MAC碼, 硬碟ID, 硬碟序列, 磁盘型態) VALUES (@Mac, @DiskId, @DiskSerial, @DiskModel)"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Mac", MAC碼_tb.Text)
            cmd.Parameters.AddWithValue("@DiskId", 硬碟ID_tb.Text)
            cmd.Parameters.AddWithValue("@DiskSerial", 硬碟序列_tb.Text)
            cmd.Parameters.AddWithValue("@DiskModel", 磁盘型態_tb.Text)
            cmd.Connection = conn
            cmd.CommandText = SQL1
            cmd.ExecuteNonQuery()
            conn.Close()
            MsgBox("新增完成")
        End If
    End Sub

End Class

Module 全域變數
    Public conn As New SqlConnection
    Public ConString As String
    Public cmd As New SqlCommand
    Public SQL1 As String
    Public dr As SqlDataReader
    Public da As New SqlDataAdapter
    Public 登入判斷 As Boolean

    Public Sub SQL_連線字串_正式()
        ConString = Configuration.ConfigurationManager.ConnectionStrings("正式").ConnectionString
    End Sub

    Public Sub SQL_連線字串_測試()
        ConString = Configuration.ConfigurationManager.ConnectionStrings("測試").ConnectionString
    End Sub
End Module
