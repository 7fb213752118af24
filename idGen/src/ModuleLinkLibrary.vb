Option Explicit On

Module ModuleLinkLibrary

    Public Const GC__ADDNEW As Short = 1
    Public Const GC__MODIFY As Short = 2
    Public Const GC__DELETE As Short = 3
    Public Const GC__QUIT As Short = 4
    Public Const GC__DISPLAY As Short = 5
    ''' <summary>
    ''' Holds one of the GC__ codes, which fit in a Byte.
    ''' </summary>
    Public G__OPERATION As Byte
    Public G_LASTREGNO As String

    ' Environment values read at start from P_EnvironmentSetup.
    Public G__CUR_DATE As Date
    Public G__ADMIN_LOCK_DATE As Date
    ' Licence details, filled by SetLicenseEnv.
    Public G__CREATEDATE As Date
    Public G__COMPANYNAME As String
    Public G__COMPANYADDRESSLINE1 As String
    Public G__COMPANYADDRESSLINE2 As String
    Public G__ISDEMOSTR As String
    Public G__PRODUCTCODE As String
    ' The logged-in user, set by frmLogin. User type "A" is an administrator.
    Public G__CURRENT_UID As String = ""
    Public G__CURRENT_UNAME As String
    Public G__CURRENT_UTYPE As String
    ''' <summary>
    ''' frmLogin sets it to "Cancel" when the login is cancelled.
    ''' </summary>
    Public USEANDTHROW As String

    ''' <summary>
    ''' Fills the licence details from License.int in the program folder, whose lines are
    ''' "Key:Value" with the value in Encrypt_v1's encoding. Without the file they stay empty.
    ''' </summary>
    Public Sub SetLicenseEnv()
        Dim strLine As String
        Dim strValue As String
        Dim intColon As Integer
        Try
            For Each strLine In IO.File.ReadAllLines(My.Application.Info.DirectoryPath & "\" & "License.int")
                intColon = strLine.IndexOf(":")
                If intColon > 0 Then
                    strValue = IntactTools.IntactTools.Decrypt_v1(strLine.Substring(intColon + 1))
                    Select Case Trim(strLine.Substring(0, intColon))
                        Case "CreateDate" : G__CREATEDATE = Date.Parse(strValue)
                        Case "CompanyName" : G__COMPANYNAME = strValue
                        Case "AddressLine1" : G__COMPANYADDRESSLINE1 = strValue
                        Case "AddressLine2" : G__COMPANYADDRESSLINE2 = strValue
                        Case "IsDemo" : G__ISDEMOSTR = strValue
                        Case "ProductCode" : G__PRODUCTCODE = strValue
                    End Select
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The form is held as Object, so byteOperation is bound at run time; renaming that property on
    ''' a form fails only when this form is opened. The MDI parent is set before Show: under Mono a
    ''' form that gets it only in its Load loads twice and leaves a window that fails once it closes.
    ''' </summary>
    Public Sub ShowUserCreationForm(ByVal Operation As Byte)
        Dim frmUserCreationObject As Object = New frmUserCreation()
        frmUserCreationObject.byteOperation = Operation
        frmUserCreationObject.MdiParent = MDIParent1
        frmUserCreationObject.Show()

    End Sub
    Public Sub ShowCardSettingForm(ByVal Operation As Byte)
        Dim frmCardSettingObject As Object = New frmCardSetting()
        frmCardSettingObject.byteOperation = Operation
        frmCardSettingObject.MdiParent = MDIParent1
        frmCardSettingObject.Show()

    End Sub
    Public Sub ShowMemberEntryForm(ByVal Operation As Byte)
        Dim frmMemberEntryObject As Object = New frmMemberEntry()
        frmMemberEntryObject.byteOperation = Operation
        frmMemberEntryObject.MdiParent = MDIParent1
        frmMemberEntryObject.Show()

    End Sub

    Public Sub ShowMemberTypeForm(ByVal Operation As Byte)
        Dim frmMemberTypeObject As Object = New frmMemberType()
        frmMemberTypeObject.byteOperation = Operation
        frmMemberTypeObject.MdiParent = MDIParent1
        frmMemberTypeObject.Show()
    End Sub
End Module
