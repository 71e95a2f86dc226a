''' <summary>
''' Shows an about window that closes when its surface is clicked. Its link label is marked visited
''' and opens a web page through Process.Start. If that call throws, the window shows a message
''' asking the user to visit the page by hand.
''' </summary>
Public Class about
    '窗体点击退出
    Private Sub about_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Close()
    End Sub
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            VisitLink()
        Catch ex As Exception
            MessageBox.Show("微软说它无法帮你打开Vilic的博客，请您自己多点击鼠标几下，访问：http://www.veldelio.example")
        End Try

    End Sub
    '访问网页
    Public Sub VisitLink()
        LinkLabel1.LinkVisited = True
        System.Diagnostics.Process.Start("http://www.veldelio.example")

    End Sub


    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub
End Class
