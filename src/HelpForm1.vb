''' <summary>
''' Help dialog whose two link labels each open a fixed web address in the default browser, mark the
''' link visited and close the form, and which on a failed launch shows the error text before
''' closing.
''' </summary>
Public Class HelpForm1

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        ' クリックしたときブラウザで指定したサイトを開く
        Try
            ' Passing a URL rather than a program path lets the system pick the browser.
            System.Diagnostics.Process.Start("http://homepage.example/")
            LinkLabel1.LinkVisited = True

            Me.Close()
        Catch ex As Exception
            MessageBox.Show("ブラウザーが起動できませんでした。" + vbCrLf + "エラー内容: " + ex.Message)

            ' Closing in both branches means the dialog closes after any click.
            Me.Close()
        End Try

    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked


        ' クリックしたときブラウザで指定したサイトを開く
        Try
            ' Same steps as the first link, with a different address.
            System.Diagnostics.Process.Start("http://www.mirror.example/")
            LinkLabel2.LinkVisited = True

            Me.Close()
        Catch ex As Exception
            MessageBox.Show("ブラウザーが起動できませんでした。" + vbCrLf + "エラー内容: " + ex.Message)

            Me.Close()
        End Try

    End Sub
End Class
