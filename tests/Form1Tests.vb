''' <summary>
''' Drives Form1 through its own controls in xUnit facts, while a polling timer answers every dialog
''' that opens over it so that blocking calls can return. ShowForm1 answers the 網段 dialog opened on
''' load, and that answer decides which configured connection string ConString ends up holding. One
''' fact checks the MAC and disk fields filled from this computer. Another launches the SqlServer
''' program on a fresh temp folder and registers the same disk twice, expecting one stored row
''' carrying the first MAC.
''' </summary>
Public Class Form1Tests

    ' Shows Form1 and answers the 網段 dialog that its Load opens.
    Private Shared Function ShowForm1(yes As Boolean) As Form1
        Dim form As New Form1
        ' If picks the button by the answer before it is clicked; Show runs inside Run, so the
        ' timer is already ticking when Load opens the dialog.
        Run(Sub(f) Call If(yes, CType(f, 網段).Yes_bt, CType(f, 網段).No_bt).PerformClick(), Sub() form.Show())
        Return form
    End Function

    ' Runs act while a timer hands each other form that opens over Form1 to answer: ShowDialog and
    ' MsgBox block.
    Private Shared Sub Run(answer As Action(Of Form), act As Action)
        ' This Windows Forms timer ticks only while a message loop runs, which ShowDialog and
        ' MsgBox supply, so answers fire inside the blocked call; Using stops it once act returns.
        Using t As New Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   ' The list is a copy because answering closes forms, which
                                   ' changes OpenForms while it is being walked.
                                   For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                                       If f.Visible AndAlso Not TypeOf f Is Form1 Then answer(f)
                                   Next
                               End Sub
            t.Start()
            act()
        End Using
    End Sub

    <Fact>
    Public Sub StartSelectsDatabaseByAnswer()
        Dim settings = Configuration.ConfigurationManager.ConnectionStrings
        ShowForm1(True).Close()
        Assert.Equal(settings("正式").ConnectionString, ConString)
        ShowForm1(False).Close()
        Assert.Equal(settings("測試").ConnectionString, ConString)
    End Sub

    <Fact>
    Public Sub ReadsThisComputersMacAndDisk()
        Dim form = ShowForm1(False)
        form.取得本地電腦訊息_bt.PerformClick()
        Assert.Matches("^([0-9A-F]{2}:){5}[0-9A-F]{2}$", form.MAC碼_tb.Text)
        Assert.Matches("^[0-9]+$", form.硬碟ID_tb.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub RegistersADiskOnce()
        ' Four levels up from the test output folder reaches the folder holding stubs and src.
        Dim root = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../.."))
        Dim data = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())
        Dim server = Process.Start(New ProcessStartInfo("dotnet", $"""{root}/stubs/SqlServer/bin/Debug/net10.0/SqlServer.dll"" ""{root}/src/系統綁定電腦資訊.sql"" ""{data}""") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Try
            ' Waiting for the listening line keeps the form from connecting before the port is
            ' open.
            server.StandardOutput.ReadLine()
            Dim form = ShowForm1(True)
            form.硬碟ID_tb.Text = "500107862016"
            form.硬碟序列_tb.Text = "S3Z9NB0K123456"
            form.磁盘型態_tb.Text = "TEST SSD 512"
            ' A second click with the same disk is refused, whatever the MAC.
            For Each mac In {"AA:BB:CC:DD:EE:FF", "11:22:33:44:55:66"}
                form.MAC碼_tb.Text = mac
                Run(Sub(f) f.Close(), Sub() form.電腦註冊_bt.PerformClick())
                Using c As New SqlConnection(ConString), read As New SqlCommand("SELECT MAC碼 FROM 系統綁定電腦資訊 WHERE 硬碟序列 = @DiskSerial", c)
                    read.Parameters.AddWithValue("@DiskSerial", "S3Z9NB0K123456")
                    c.Open()
                    Dim rows = 0
                    Using rd = read.ExecuteReader()
                        While rd.Read()
                            Assert.Equal("AA:BB:CC:DD:EE:FF", rd(0))
                            rows += 1
                        End While
                    End Using
                    ' Exactly one row after each pass shows the second MAC was never stored for
                    ' this serial.
                    Assert.Equal(1, rows)
                End Using
            Next
            form.Close()
        Finally
            ' Kill sits in Finally, so the server process ends even when an assertion fails.
            server.Kill()
        End Try
    End Sub
End Class
