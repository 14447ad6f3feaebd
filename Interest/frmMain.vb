' The main window: one menu entry for each top-level interest screen.
Public Class frmMain
    Inherits Form

    ''' <summary>
    ''' Assigned to MainMenuStrip in New, so the form treats this strip as its main menu.
    ''' </summary>
    Private ReadOnly mnuMain As New MenuStrip
    ''' <summary>
    ''' The only top-level menu. AddEntry puts every screen into its drop-down, in the order of the
    ''' calls.
    ''' </summary>
    Private ReadOnly mnuScreens As New ToolStripMenuItem("Interest")
    Private ReadOnly lblStatus As New Label

    Public Sub New()
        Text = "Interest"
        Size = New Size(800, 500)
        mnuMain.Items.Add(mnuScreens)
        lblStatus.Dock = DockStyle.Bottom
        ' This reads CurrentUser, so Main must have created the user before this form is built.
        ' Main does so before Application.Run.
        lblStatus.Text = "User " & CurrentUser.UserId & "    " & Common.clsCommon.SystemSettings.CurrentDate.ToShortDateString()
        Controls.Add(lblStatus)
        Controls.Add(mnuMain)
        MainMenuStrip = mnuMain
        ' Each factory builds a new screen on every click, so choosing an entry twice opens two
        ' independent windows.
        AddEntry("Interest Account Types", Function() New InterestLibrary.frmInterestAccountTypes)
        AddEntry("Customers Interest", Function() New InterestLibrary.frmCustomersInterest)
        AddEntry("Change All Customers Interest Rate", Function() New InterestLibrary.frmChangeAllCustomersInterestRate)
        AddEntry("Interest Calculation", Function() New InterestLibrary.frmInterestCalculation)
        AddEntry("Post Interest", Function() New InterestLibrary.frmPostInterest)
        AddEntry("Post Customers Interest", Function() New InterestLibrary.frmPostCustomerInterest)
        AddEntry("Interest Correction", Function() New InterestLibrary.frmInterestCorrection)
        AddEntry("Post Interest Correction", Function() New InterestLibrary.PostInterestCorrection)
        AddEntry("Margin Interest Rebates", Function() New InterestLibrary.frmRebatesCalculation)
        AddEntry("Interest Report", Function() New InterestLibrary.frmInterestReport)
        AddEntry("Calculated And Posted Interest Report", Function() New InterestLibrary.frmPostedInterestReport)
        AddEntry("Ending Facilities Report", Function() New InterestLibrary.frmEndingFacilitisReport)
    End Sub

    ' Adds an entry that creates the screen, sets its CurrentUser and shows it.
    Private Sub AddEntry(ByVal Caption As String, ByVal CreateScreen As Func(Of Form))
        Dim item As New ToolStripMenuItem(Caption)
        AddHandler item.Click, Sub()
                                   Try
                                       ' screen is declared As Object, so the next two calls are
                                       ' late-bound. A screen with no settable CurrentUser raises
                                       ' MissingMemberException. The Catch below shows it as a
                                       ' message, and the screen is not shown.
                                       Dim screen As Object = CreateScreen()
                                       screen.CurrentUser = CurrentUser
                                       screen.Show()
                                   Catch ex As Exception
                                       MessageBox.Show(ex.Message)
                                   End Try
                               End Sub
        mnuScreens.DropDownItems.Add(item)
    End Sub

End Class
