Imports System.Configuration

' The start: loads the settings, makes the user that App.config names and shows the main window.
Module Program

    Public CurrentUser As Common.clsSecurity

    <STAThread()>
    Sub Main()
        Application.EnableVisualStyles()
        Try
            Common.clsCommon.LoadSystemSettings()
            Dim cn As New SqlClient.SqlConnection(Common.clsCommon.ConnectionString())
            CurrentUser = New Common.clsSecurity(CInt(ConfigurationManager.AppSettings("UserId")), cn)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return
        End Try
        Application.Run(New frmMain)
    End Sub

End Module
