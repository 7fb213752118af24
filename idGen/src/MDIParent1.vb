' Serves as the main MDI window: on load it opens the database connection, reads settings from
' P_EnvironmentSetup, checks the product code and the license file's write date, then runs the
' login dialog. After a successful login it shows the user, disables toolbar buttons the user has
' no rights to, and closes the shared connection. Toolbar clicks open child forms inside this
' window, and ExitPointFromSoftware is the common way out. Order matters: the connection is opened
' before any query, and SetLicenseEnv runs before the company, demo, product-code and license-date
' globals are read.
Imports System
Imports System.Data.OleDb
Imports System.IO
Imports IntactTools.IntactTools
Public Class MDIParent1
    ''' <summary>
    ''' Holds the Trans_LT setting after decryption, trimming and integer parsing.
    ''' </summary>
    Dim Trans_LT_Year As Integer
    Dim CrDate As Date

    Private Sub MDIParent1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If OpenConnection() = False Then
            ' End stops the whole process at once, so no query below runs without a connection.
            MsgBox("Database Server Connection Error...", MsgBoxStyle.Critical)
            End
        End If

        Dim CommandSQL As OleDbCommand
        CommandSQL = New OleDbCommand("Select FieldValue From P_EnvironmentSetup Where FieldDetail='Trans_LT'", G__CONNECTION)
        ' Integer.Parse throws if the decrypted, trimmed text is not a whole number.
        Trans_LT_Year = Integer.Parse(Trim(Decrypt_v1(CommandSQL.ExecuteScalar())))

        CommandSQL = Nothing
        CommandSQL = New OleDbCommand("Select FieldValue From P_EnvironmentSetup Where FieldDetail='Cur_Date'", G__CONNECTION)
        ' Unlike the two neighbouring settings, Cur_Date is parsed without decryption.
        G__CUR_DATE = Date.Parse(Trim(CommandSQL.ExecuteScalar))

        CommandSQL = New OleDbCommand("Select FieldValue From P_EnvironmentSetup Where FieldDetail='Admin_Lock_Date'", G__CONNECTION)
        G__ADMIN_LOCK_DATE = Date.Parse(Trim(Decrypt_v1(CommandSQL.ExecuteScalar)))
        CommandSQL = Nothing
        ' The working date is never earlier than the admin lock date; a stored date before the
        ' lock is raised to it.
        If G__CUR_DATE < G__ADMIN_LOCK_DATE Then
            G__CUR_DATE = G__ADMIN_LOCK_DATE
        End If

        SetLicenseEnv()
        ' Shown as a two-digit day, abbreviated month name and four-digit year, inside square
        ' brackets.
        lblDate.Text = "[" & Format(G__CUR_DATE, "dd-MMM-yyyy") & "]"
        lblCompany.Text = G__COMPANYNAME
        lblAddr.Text = G__COMPANYADDRESSLINE1 & ", " & G__COMPANYADDRESSLINE2
        lblDemo.Text = G__ISDEMOSTR

        ' A wrong product code disables ToolStrip2 but lets loading go on, unlike the license-date
        ' check below, which ends the program.
        If G__PRODUCTCODE <> "IDG-v1.0" Then
            MsgBox("Northwind Invalid Product Code Error.", MsgBoxStyle.Critical)
            Me.ToolStrip2.Enabled = False
        End If

        CrDate = File.GetLastWriteTime(My.Application.Info.DirectoryPath & "\" & "License.int")
        ' Only year, month and day are compared, so a file rewritten later on the same day as
        ' G__CREATEDATE still passes.
        If G__CREATEDATE.Year <> CrDate.Year Or G__CREATEDATE.Month <> CrDate.Month Or G__CREATEDATE.Day <> CrDate.Day Then
            MsgBox("Northwind License Modification Error.", MsgBoxStyle.Critical)
            ToolStrip2.Enabled = False
            End
        End If

        frmLogin.ShowDialog()
        ' frmLogin reports a cancelled login through USEANDTHROW; it is cleared here, and the
        ' program ends, as no user is logged in.
        If Trim(USEANDTHROW) = "Cancel" Then
            USEANDTHROW = ""
            End
        Else
            Me.lblUser.Text = Trim(G__CURRENT_UNAME)
            ' Any user type other than "A", blank included, is shown as Operator.
            Me.lblUType.Text = IIf(Trim(G__CURRENT_UTYPE) = "A", "Admin", "Operator")
            BlockUnauthorisedServices()
            ' The shared connection stays open through login and the permission checks, and is
            ' closed only once they are done.
            G__CONNECTION.Close()
        End If
    End Sub

    Public Sub ExitPointFromSoftware()
        ShowQuit(GC__QUIT)
        ' If MYQUIT is 0 after ShowQuit, nothing closes; any other value closes this form and ends
        ' the process.
        If MYQUIT = 0 Then Exit Sub
        Me.Close()
        End
    End Sub
    Public Sub BlockUnauthorisedServices()
        ' ADMIN skips every check below; every other user loses the Users and Authentication
        ' buttons whatever their rights.
        If Trim(G__CURRENT_UID) <> "ADMIN" Then '---["ADMIN" is the Super User]
            Me.cmdUsers.Enabled = False
            Me.cmdAuthentication.Enabled = False

            ' Each service code from 101 to 108 maps to one button; for example, if code 104 fails
            ' for this user, Member Entry is disabled, while a passing code leaves the button as
            ' it was.
            If CheckAuthentication(101, G__CURRENT_UID) = False Then Me.cmdCardSetting.Enabled = False
            If CheckAuthentication(102, G__CURRENT_UID) = False Then Me.cmdLayoutSetting.Enabled = False
            If CheckAuthentication(103, G__CURRENT_UID) = False Then Me.cmdMemberType.Enabled = False
            If CheckAuthentication(104, G__CURRENT_UID) = False Then Me.cmdMemberEntry.Enabled = False
            If CheckAuthentication(105, G__CURRENT_UID) = False Then Me.cmdImpData.Enabled = False
            If CheckAuthentication(106, G__CURRENT_UID) = False Then Me.cmdPrintCard.Enabled = False
            If CheckAuthentication(107, G__CURRENT_UID) = False Then Me.cmdBack.Enabled = False
            If CheckAuthentication(108, G__CURRENT_UID) = False Then Me.cmdClearData.Enabled = False
        End If
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPointFromSoftware()
    End Sub
    ''' <summary>
    ''' Create-style forms are opened through helpers that take GC__ADDNEW as their mode.
    ''' </summary>
    Private Sub cmdUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUsers.Click
        ShowUserCreationForm(GC__ADDNEW)
    End Sub
    Private Sub cmdCardSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCardSetting.Click
        ShowCardSettingForm(GC__ADDNEW)
    End Sub
    ' Each child gets its MDI parent before Show (see ShowUserCreationForm).
    Private Sub cmdLayoutSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLayoutSetting.Click
        frmViewLayoutSetting.MdiParent = Me
        frmViewLayoutSetting.Show()
    End Sub
    Private Sub cmdMemberEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMemberEntry.Click
        ShowMemberEntryForm(GC__ADDNEW)
    End Sub
    Private Sub cmdPrintCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintCard.Click
        frmPrintCard.MdiParent = Me
        frmPrintCard.Show()
    End Sub
    Private Sub cmdBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBack.Click
        frmBackupSQLServer.MdiParent = Me
        frmBackupSQLServer.Show()
    End Sub
    Private Sub cmdMemberType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMemberType.Click
        ShowMemberTypeForm(GC__ADDNEW)
    End Sub
    Private Sub cmdImpData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImpData.Click
        frmImportData.MdiParent = Me
        frmImportData.Show()
    End Sub
    Private Sub cmdClearData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearData.Click
        frmClearDatabasePanel.MdiParent = Me
        frmClearDatabasePanel.Show()
    End Sub
    Private Sub cmdAuthentication_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAuthentication.Click
        frmServiceAuthentication.MdiParent = Me
        frmServiceAuthentication.Show()
    End Sub
    Private Sub cmdAbtProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAbtProduct.Click
        frmAboutProduct.MdiParent = Me
        frmAboutProduct.Show()
    End Sub
End Class
