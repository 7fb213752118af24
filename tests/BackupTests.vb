''' <summary>
''' Checks that the backup form writes a copy of the database holding the saved rows, overwrites a
''' file already at its path, and refuses a user without the right. Backup calls the private
''' cmdBackup_Click under Answer and returns the last message shown; Substring(28) skips the 28
''' characters of "Database backup is taken in " to leave the file path, which is opened with SQLite
''' and joined across the three seeded tables. Files named for now and the next two seconds are
''' written first, so the second backup lands on one of them. The last call runs as CLERK, whose
''' tblUserRights row for service 107 starts with N.
''' </summary>
Public Class BackupTests
    Private Shared Function Backup(ByVal frm As idGen.frmBackupSQLServer) As String
        Answer(Sub() CallPrivate(frm, "cmdBackup_Click", Nothing, EventArgs.Empty))
        Return Shown.Last()
    End Function

    <Fact>
    Public Sub BackupHoldsTheSavedDataAndIsMadeAgain()
        NewDatabase()
        Execute("Insert Into tblCardSetting (CardID,Width) Values ('STAFF',300)")
        Execute("Insert Into P_VeiwLayoutSetting (CardID,FieldSeqNo,FieldName) Values ('STAFF',1,'Name')")
        Execute("Insert Into tblMembers (MemberType,MemberID,Fld1) Values ('STUDENT',7,'Asha Rao')")
        CallPrivate(MainWindow(), "cmdBack_Click", Nothing, EventArgs.Empty)
        Dim frm As idGen.frmBackupSQLServer = idGen.My.MyProject.Forms.frmBackupSQLServer
        Dim strFolder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
        frm.lblBackupFolder.Text = strFolder
        Backup(frm)
        ' A file already where the second backup goes is overwritten (WITH INIT), whichever second it is.
        For s = 0 To 2
            IO.File.WriteAllText(IO.Path.Combine(strFolder, "idGen_" & Format(Now.AddSeconds(s), "yyyyMMdd_HHmmss") & ".bak"), "old")
        Next
        Dim strMessage As String = Backup(frm)
        Assert.StartsWith("Database backup is taken in " & strFolder, strMessage)
        Dim con As New SqliteConnection("Data Source=" & strMessage.Substring(28))
        con.Open()
        Assert.Equal("STAFF Name Asha Rao", New SqliteCommand("Select c.CardID||' '||FieldName||' '||Fld1 From tblCardSetting c, P_VeiwLayoutSetting, tblMembers", con).ExecuteScalar())
        con.Close()
        Assert.Equal(2, Shown.Count)

        idGen.ModuleLinkLibrary.G__CURRENT_UID = "CLERK"
        Execute("Insert Into tblUserRights Values ('CLERK',107,'N','Y','Y','Y','Y')")
        Assert.Equal("You are not authorised to take Backup.", Backup(New idGen.frmBackupSQLServer))
    End Sub
End Class
