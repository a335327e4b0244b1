' Drives the real Form1 under Xvfb as a user does: show it, type into txtUrl, click, read lblShow.
' Only localhost is pinged.
Public Class Form1Tests

    Private Shared Function Shown() As Form1
        Dim f As New Form1()
        f.Show()
        Application.DoEvents()
        ' With this check on, a control touched from bwPing's thread throws.
        Control.CheckForIllegalCrossThreadCalls = True
        Return f
    End Function

    ' Clicks 开始 twice quickly with the given host and pumps messages until bwPing is done;
    ' tells whether the button and the box were seen disabled while it ran.
    Private Shared Function Ping(f As Form1, host As String) As Boolean
        Dim sawDisabled As Boolean = False
        f.txtUrl.Text = host
        f.btnGetIP.PerformClick()
        f.btnGetIP.PerformClick()
        Dim deadline As Date = Date.Now.AddSeconds(60)
        Do While f.bwPing.IsBusy AndAlso Date.Now < deadline
            If Not f.btnGetIP.Enabled AndAlso Not f.txtUrl.Enabled Then sawDisabled = True
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Application.DoEvents()
        Assert.False(f.bwPing.IsBusy)
        Return sawDisabled
    End Function

    Private Shared Sub AssertListsAddresses(f As Form1)
        Assert.StartsWith("本机IP: ", f.lblShow.Text)
        For Each ip As IPAddress In Dns.GetHostAddresses("")
            Assert.Contains(String.Format("     [{0}]", ip), f.lblShow.Text)
        Next
    End Sub

    <Fact>
    Public Sub StartListsThisMachinesAddresses()
        Using f As Form1 = Shown()
            Assert.Equal("Visual Ping 1.1", f.Text)
            AssertListsAddresses(f)
        End Using
    End Sub

    <Fact>
    Public Sub PingLocalhostShowsFourRepliesAndMinMax()
        Using f As Form1 = Shown()
            Assert.True(Ping(f, "localhost"))
            Dim text As String = f.lblShow.Text
            Dim times As New List(Of Integer)
            For Each m As Match In Regex.Matches(text, "从 127\.0\.0\.1回复: 响应时间=(\d+)ms TTL=\d+")
                times.Add(CInt(m.Groups(1).Value))
            Next
            Assert.Equal(4, times.Count)
            Assert.Contains("响应时间统计:", text)
            Assert.Contains(String.Format("最小 = {0}ms, 最大 = {1}ms", times.Min(), times.Max()), text)
            Assert.True(f.btnGetIP.Enabled AndAlso f.txtUrl.Enabled)
            Assert.Equal(f.lblShow.Top + f.lblShow.Height + 40, f.Height)
        End Using
    End Sub

    <Fact>
    Public Sub UnknownHostSaysNotFoundAndEnablesControls()
        Using f As Form1 = Shown()
            Ping(f, "nosuch.invalid")
            Assert.Equal("未找到主机: nosuch.invalid,请检查输入和网络状况后再试.", f.lblShow.Text)
            Assert.True(f.btnGetIP.Enabled AndAlso f.txtUrl.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ClearListsTheAddressesAgain()
        Using f As Form1 = Shown()
            Ping(f, "nosuch.invalid")
            f.btnClear.PerformClick()
            AssertListsAddresses(f)
        End Using
    End Sub

    ' Needs stubs/ on PATH, where the browser stand-in answers for the link's address.
    <Fact>
    Public Sub HomeLinkOpensTheAuthorsPage()
        Using f As Form1 = Shown()
            Dim onLinkClicked = GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            onLinkClicked.Invoke(f.lklHome, {New LinkLabelLinkClickedEventArgs(f.lklHome.Links(0))})
        End Using
    End Sub
End Class
