''' <summary>
''' Checks that startup without a licence leaves PCD_App Nothing and shows a message, and checks the
''' menu colours that Add_Handler attaches.
''' </summary>
Public Class StartTest
    Private ReadOnly Form As New frmHaupt()

    Public Sub New()
        Vorbereiten()
    End Sub

    <Fact>
    Public Sub LicenseExists_bleibt_ohne_Lizenz_falsch()
        Assert.False(CBool(Rufe(Form, "LicenseExists")))
        Assert.NotNull(LetzteMeldung)
        Assert.Null(Feld(Form, "PCD_App"))
    End Sub

    <Fact>
    Public Sub Menuepunkte_werden_unter_der_Maus_schwarz_und_danach_wieder_weiss()
        Rufe(Form, "Add_Handler")

        For Each Item In {Form.DateiMenu, Form.SpracheMenu, Form.MenuGerman}
            ' OnMouseEnter and OnMouseLeave are protected, so Rufe reaches them by reflection;
            ' they raise the events the attached handlers answer.
            Rufe(Item, "OnMouseEnter", EventArgs.Empty)
            Assert.Equal(Color.Black, Item.ForeColor)
            Rufe(Item, "OnMouseLeave", EventArgs.Empty)
            Assert.Equal(Color.White, Item.ForeColor)
        Next
    End Sub
End Class
