''' <summary>
''' Shows the product code, licence holder, address, licence date and demo text, all taken from
''' global values, in a window inside the MDI parent. Esc and the Exit button both call ExitPoint,
''' so any step added there runs before the form closes by either route.
''' </summary>
Public Class frmAboutProduct
    ''' <summary>
    ''' Shows the product and the licence details that the start read.
    ''' </summary>
    Private Sub frmAboutProduct_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = MDIParent1
        lblDetails.Text = "Product Code : " & G__PRODUCTCODE & vbCrLf & _
                          "Licensed To : " & G__COMPANYNAME & vbCrLf & _
                          G__COMPANYADDRESSLINE1 & ", " & G__COMPANYADDRESSLINE2 & vbCrLf & _
                          "License Date : " & Format(G__CREATEDATE, "dd-MMM-yyyy") & vbCrLf & G__ISDEMOSTR
    End Sub

    Private Sub frmAboutProduct_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Asc gives the typed character's code, which is compared with the Escape key code, 27.
        If Asc(e.KeyChar) = Keys.Escape Then
            ExitPoint()
        End If
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub
End Class
