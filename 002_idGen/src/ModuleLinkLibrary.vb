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

    ''' <summary>
    ''' The form is held as Object, so byteOperation is bound at run time; renaming that property on
    ''' a form fails only when this form is opened.
    ''' </summary>
    Public Sub ShowUserCreationForm(ByVal Operation As Byte)
        Dim frmUserCreateionObject As Object = New frmUserCreation()
        frmUserCreateionObject.byteOperation = Operation
        frmUserCreateionObject.Show()

    End Sub
    Public Sub ShowCardSettingForm(ByVal Operation As Byte)
        Dim frmCardSettingObject As Object = New frmCardSetting()
        frmCardSettingObject.byteOperation = Operation
        frmCardSettingObject.Show()

    End Sub
    Public Sub ShowMemberEntryForm(ByVal Operation As Byte)
        Dim frmMemberEntryObject As Object = New frmMemberEntry()
        frmMemberEntryObject.byteOperation = Operation
        frmMemberEntryObject.Show()

    End Sub

    Public Sub ShowMemberTypeForm(ByVal Operation As Byte)
        Dim frmMemberTypeObject As Object = New frmMemberType()
        frmMemberTypeObject.byteOperation = Operation
        frmMemberTypeObject.Show()
    End Sub
End Module
