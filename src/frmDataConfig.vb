' A dialog that edits SQL Server connection settings: the caller sets the four public fields, Load
' copies them into the text boxes, and OK builds a connection string from the boxes and test-opens
' it. Only after a successful open are the fields overwritten and DialogResult set to OK, so the
' caller should read them back after checking that result.
Imports System.Data.SqlClient

Public Class frmDataConfig

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public pDatasource As String
    Public pDatabase As String
    Public pUsername As String
    Public pPassword As String

    Private Sub frmDataConfig_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tDatasource.Text = pDatasource
        tDatabase.Text = pDatabase
        tUsername.Text = pUsername
        tPassword.Text = pPassword
    End Sub

    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click
        Dim conn As New SqlConnection
        Try
            Dim builder As New SqlConnectionStringBuilder
            builder.DataSource = tDatasource.Text
            builder.InitialCatalog = tDatabase.Text
            builder.UserID = tUsername.Text
            builder.Password = tPassword.Text
            builder.PersistSecurityInfo = True
            builder.WorkstationID = "ws01.example"
            builder.PacketSize = 4096
            conn.ConnectionString = builder.ConnectionString
            ' Opening and then closing at once serves only as a connectivity check; the connection
            ' is not kept.
            conn.Open()
            conn.Close()
            pDatasource = tDatasource.Text
            pDatabase = tDatabase.Text
            pUsername = tUsername.Text
            pPassword = tPassword.Text
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As SqlException
            MsgBox("Error opening Data Location:" & vbCrLf & vbCrLf & ex.Message)
        End Try
    End Sub
End Class
