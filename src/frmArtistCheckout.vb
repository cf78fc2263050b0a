Partial Public Class frmArtistCheckout
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The caller sets both fields before the form loads; the connection must already be open.
    ''' </summary>
    Public pArtistID As String
    Public pArtshowConnection As SqlClient.SqlConnection

    Private Sub frmArtistCheckout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim lCmd As System.Data.SqlClient.SqlCommand
        Dim lReader As SqlClient.SqlDataReader = Nothing

        For i = 1 To 5
            Try
                lCmd = pArtshowConnection.CreateCommand()
                lCmd.CommandType = CommandType.Text
                lCmd.CommandText = "select * from dbo.artist_checkout where artistid = @artistid"
                ' A Nothing ID is sent as an empty string, so the parameter always carries a
                ' value.
                lCmd.Parameters.AddWithValue("@artistid", If(pArtistID, ""))
                lReader = lCmd.ExecuteReader(CommandBehavior.SingleRow)
                ' An ID with no row in the view (no artist chosen) leaves the fields empty.
                If lReader.Read() Then
                    tArtistID.Text = pArtistID
                    tArtistName.Text = lReader.Item("firstname") & " " & lReader.Item("lastname")

                    tNumSold.Text = lReader.Item("num_sold")
                    tNumBroken.Text = lReader.Item("num_broken")
                    tNumMissing.Text = lReader.Item("num_missing")
                    tNumWithdrawn.Text = lReader.Item("num_withdrawn")
                    tNumReturned.Text = lReader.Item("num_returned")
                End If

                lReader.Close()
                Exit For

            Catch ex As SqlClient.SqlException
                ' Errors of severity 20 or above are retried, up to five attempts; lower
                ' severities and the fifth failure are reported once and end the loop.
                If (ex.Class < 20 Or i = 5) Then
                    MsgBox("Caught exception: " & ex.Message & vbCrLf & ex.StackTrace)
                    Exit For
                End If
            Finally
                ' The shared connection takes no other command while a reader is open.
                If lReader IsNot Nothing Then lReader.Close()
            End Try
        Next i
    End Sub

    ' use the displayed data in checkin the artist
    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click
        Dim i As Integer
        Dim lCmd As System.Data.SqlClient.SqlCommand

        For i = 1 To 5
            Try
                'set all the pieces to the R state
                lCmd = pArtshowConnection.CreateCommand()
                lCmd.CommandType = CommandType.Text

                ' Only unsold, unauctioned pieces change, and pieces already in state B, M, N or W
                ' keep that state, so their counts above stay as displayed.
                lCmd.CommandText = "update pieces set state = 'R' where buyerid is null and auctionseq is null and state not in ('B', 'M','N','W') and artistid = @artistid"
                lCmd.Parameters.AddWithValue("@artistid", If(pArtistID, ""))
                lCmd.ExecuteNonQuery()
                Exit For
            Catch ex As SqlClient.SqlException
                If (ex.Class < 20 Or i = 5) Then
                    MsgBox("Caught exception: " & ex.Message & vbCrLf & ex.StackTrace)
                    Exit Sub
                End If
            End Try
        Next i

        ' This is reached only when the update succeeded; after a failure the dialog stays open.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

End Class
