Public Class SettingsTests

    <Fact>
    Sub J17_PvmTarifoPakeitimasIssaugomasIrSkaitomas()
        NaujaDb()
        AtidarytiImone(SukurtiImone("UAB PVM", "300000001", "LT100000001"))
        Dim id As Integer = Pvm.GautiIdPagalPvmKoda("PVM1")
        Using f As New PvmNustatymai
            f.Show()
            For Each eilute As DataGridViewRow In f.datagridPVM.Rows
                If "PVM1".Equals(eilute.Cells("colKodas").Value) Then eilute.Cells("colTarifas").Value = 22
            Next
            f.btnGerai.PerformClick()
        End Using
        Assert.Equal(id, Pvm.GautiIdPagalPvmKoda("PVM1"))
        Assert.Equal(22D, Pvm.GautiPasirinktaTarifa(id))
    End Sub

End Class
