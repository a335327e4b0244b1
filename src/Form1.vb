' A single window that lists the local machine's IP addresses and pings a host typed by the user.
' Loading the form or pressing the clear button calls initSoft to fill the label with local
' addresses. The ping button starts the bwPing background worker, which resolves the host, sends
' four pings and pushes every label change back to the UI thread with Me.Invoke. Whenever the
' label's size changes, the form resizes to fit it.
Imports System.Net   '用于解析IP地址
Imports System.Net.NetworkInformation 'Ping类用于ping的命名空间
Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        initSoft()
    End Sub

    Private Sub initSoft()
        lblShow.Text = "本机IP: "
        Try
            ' An empty host name resolves the local machine's own addresses; a SocketException
            ' here replaces the list with the retry message.
            Dim ips() As IPAddress = Dns.GetHostAddresses("")
            For i As Integer = 0 To ips.Length - 1
                lblShow.Text = lblShow.Text & string.Format("     [{0}]", ips(i).ToString)
            Next
        Catch ex As Net.Sockets.SocketException
            lblShow.Text = "未检测到任何网络，请确认网络电缆是否插好。按'清空'按钮重试"
        End Try
        btnGetIP.Enabled = True

    End Sub

    Private Sub btnGetIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetIP.Click
        ' The IsBusy check ignores clicks while a run is active, because RunWorkerAsync throws if
        ' called on a busy worker.
        If Not bwPing.IsBusy Then bwPing.RunWorkerAsync()
    End Sub

    Private Sub bwPing_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwPing.DoWork
        Try
            ' DoWork runs off the UI thread, so each control change is marshalled through
            ' Me.Invoke.
            Me.Invoke(Sub() btnGetIP.Enabled = False)    '检测过程中按钮不可单击
            Me.Invoke(Sub() txtUrl.Enabled = False)  '检测过程中文本框不可编辑
            Me.Invoke(Sub() lblShow.Text = "")

            Dim timeout As Integer = 5000   '超时，毫秒
            Dim minRoundtripTime As Integer = timeout   '最小响应时间，初始时赋大值
            Dim maxRoundtripTime As Integer = 0   '最大响应时间，初始时赋小值
            ' Only the first resolved address is pinged.
            Dim hostIp As IPAddress = Dns.GetHostAddresses(txtUrl.Text)(0)   '解析要连接的站点的IP地址
            Me.Invoke(Sub() lblShow.Text = string.Format("测试连接 {0}[{1}]", txtUrl.Text, hostIp.ToString))
            Dim pinger As Ping = New Ping()         '发送Ping的对象
            Dim i As Integer
            For i = 1 To 4
                Me.Invoke(Sub() Application.DoEvents())
                Dim p As PingReply = pinger.Send(hostIp, timeout)
                Me.Invoke(Sub() lblShow.Text = lblShow.Text & vbNewLine)
                Select Case p.Status
                    Case IPStatus.Success
                        If p.RoundtripTime > maxRoundtripTime Then
                            maxRoundtripTime = p.RoundtripTime
                        End If
                        If p.RoundtripTime < minRoundtripTime Then
                            minRoundtripTime = p.RoundtripTime
                        End If
                        ' If Options is Nothing, the null-conditional yields Nothing and the TTL
                        ' shows blank.
                        Me.Invoke(Sub() lblShow.Text = lblShow.Text & String.Format("从 {0}回复: 响应时间={1}ms TTL={2}", p.Address.ToString, p.RoundtripTime, p.Options?.Ttl.ToString))
                        ' The one-second pause follows successful replies only.
                        Threading.Thread.Sleep(1000)
                    Case IPStatus.TimedOut
                        Me.Invoke(Sub() lblShow.Text = lblShow.Text & "连接超时")
                    Case Else
                        Me.Invoke(Sub() lblShow.Text = lblShow.Text & p.Status.ToString)
                End Select
            Next
            ' If no reply succeeded, both values are unchanged and the statistics are skipped.
            If (minRoundtripTime <> timeout) Or (maxRoundtripTime <> 0) Then
                Me.Invoke(Sub() lblShow.Text = lblShow.Text & vbCrLf & "响应时间统计:")
                Me.Invoke(Sub() lblShow.Text = lblShow.Text & String.Format(vbCrLf & "    最小 = {0}ms, 最大 = {1}ms", minRoundtripTime, maxRoundtripTime))
            End If
        Catch ex As Net.Sockets.SocketException
            Me.Invoke(Sub() lblShow.Text = String.Format("未找到主机: {0},请检查输入和网络状况后再试.", txtUrl.Text))
        Finally
            ' Finally re-enables the inputs whether the run succeeded or failed.
            Me.Invoke(Sub() btnGetIP.Enabled = True) '检测结束,按钮可用
            Me.Invoke(Sub() txtUrl.Enabled = True)   '检测结束,文本框可用
        End Try

    End Sub

    Private Sub lblShow_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblShow.SizeChanged
        '当显示内容被改变时,调整窗体大小
        Me.Height = lblShow.Top + lblShow.Height + 40
        Me.Width = lblShow.Left + lblShow.Width + 20
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        '清空按钮单机事件
        lblShow.Text = ""   '清空原有内容
        ' initSoft rewrites the label and re-enables the ping button.
        initSoft()
    End Sub


    Private Sub lklHome_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lklHome.LinkClicked
        '单击超链结，浏览器启动访问作者博客网页
        System.Diagnostics.Process.Start("http://blog.example/item/visualping.html")
    End Sub
End Class
