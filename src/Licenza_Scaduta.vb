''' <summary>
''' Fills the license-expired window when the form loads. The text is English when LANGUAGE_APP is
''' "English" and Italian otherwise, and it embeds the license code XSerial_Solvivex so the customer
''' can quote it when asking for renewal.
''' </summary>
Public Class Licenza_Scaduta

    Private Sub Licenza_Scaduta_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Only the English branch sets the window title and Label1, so the Italian path keeps
        ' their designer text.
        If LANGUAGE_APP = "English" Then
            TextBox1.Text = "Dear costumer, the software license is expired." & vbNewLine & "To make a renewal please send an email to: " & vbNewLine & "info@vendor-support.example" & vbNewLine & "Also indicate the followin license code:" & vbNewLine & vbNewLine & XSerial_Solvivex & vbNewLine & vbNewLine & "Attach your tax information, you will be sent a proforma invoice that can be paid by paypal, credit card or bank transfer " & vbNewLine & "Best Regards, SolteRa Support"
            Me.Text = "License Expired"
            Label1.Text = "License Expired"
        Else
            TextBox1.Text = "Gentile cliente, la licenza del software è scaduta." & vbNewLine & "Per effettuare un nuovo rinnovo si prega di inviare una email a: " & vbNewLine & "info@vendor-support.example" & vbNewLine & "indicando il seguente codice di licenza:" & vbNewLine & vbNewLine & XSerial_Solvivex & vbNewLine & vbNewLine & "Allegate anche i vostri dati fiscali, vi sarà inviata una fattura proforma che potrà essere pagata con paypal, carta di credito o bonifico bancario" & vbNewLine & "Cordiali Saluti, supporto tecnico SolteRa"
        End If
        ' Selecting zero characters at position 0 puts the caret at the start, so the message is
        ' not shown highlighted.
        TextBox1.Select(0, 0)
    End Sub
End Class
