''' <summary>
''' Runs ReadPcdCommands on the sample part program and expects the grid to show only P1 and P2,
''' with measured X Y Z I J K. P1 and P2 lie after the last "3DCS" alignment; ALT, VOR, NACH and the
''' plain GEMESSEN command are left out.
''' </summary>
Public Class LesenTest
    Public Sub New()
        Vorbereiten()
    End Sub

    <Fact>
    Public Sub ReadPcdCommands_liest_den_letzten_3DCS_Block_ins_Grid()
        Dim Form As New frmHaupt()
        SetzeFeld(Form, "PCD_Part", Teileprogramm())

        Rufe(Form, "ReadPcdCommands")
        Assert.Null(LetzteMeldung)

        With Form.DataGridView1.Rows
            Assert.Equal(2, .Count)
            Assert.Equal({"P1", 10.012, 20.0, 29.95, 0.0, 0.0, 1.0}, .Item(0).Cells.Cast(Of DataGridViewCell).Select(Function(Zelle) Zelle.Value))
            Assert.Equal({"P2", -5.0, 1.25, 0.0, 1.0, 0.0, 0.0}, .Item(1).Cells.Cast(Of DataGridViewCell).Select(Function(Zelle) Zelle.Value))
        End With
        Dim Werte = CType(Feld(Form, "MyMMs"), List(Of frmHaupt.MMParameter))
        ' MyMMs holds measured minus theoretical, for example P1 Y is 20 − 20.5 = −0.5; the
        ' rounding removes floating-point noise.
        Assert.Equal({0.012, -0.5, -0.05}, {Werte(0).ABW_X, Werte(0).ABW_Y, Werte(0).ABW_Z}.Select(Function(Wert) Math.Round(Wert, 6)))
        Assert.Equal({0.1, 0.25, -0.002}, {Werte(1).ABW_X, Werte(1).ABW_Y, Werte(1).ABW_Z}.Select(Function(Wert) Math.Round(Wert, 6)))
    End Sub
End Class
