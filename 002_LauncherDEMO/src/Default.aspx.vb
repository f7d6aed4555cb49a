' Posts the form's terminal, amount, installment, reference, email and return-URL fields to a web
' service call. When that call returns 0, it redirects the browser to a payment page with
' ServerMessage as the TransID query value.
Imports System.Security.Cryptography
Imports LauncherDEMO.NORVIRO


Public Class _Default
    Inherits System.Web.UI.Page
    Dim WS As New NORVIRO.OBMENO_WebService



    Protected Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' this redirect script comes here
        Dim ServerMessage As String = ""
        Dim ReceiptNumCC As Integer = 0
        Dim ReceiptNumCash As Integer = 0
        Dim Ret As Integer = 0
        Ret = WS.OBMENO_Redirect_GetTransID(txtTerminalNUM.Text, txtTerminalPassword.Text, txtTransSUM.Text, txtTransInstallments.Text, _
                                         txtTransREF.Text, ReceiptNumCC, ReceiptNumCash, txtCustomerEmail.Text, txtReturnURL.Text, ServerMessage)

        ' Any nonzero result leaves the page without redirecting.
        Select Case Ret
            Case 0
                Response.Redirect("https://payments.example/pc/GetPayment.aspx?TransID=" & ServerMessage, True)
            Case Else
        End Select
    End Sub
End Class
