Namespace My.Resources

    ' The invoice's printed texts, looked up in the current UI culture: PDFResources.lt-LT.resx,
    ' PDFResources.en-US.resx, and PDFResources.resx (both languages) for the invariant culture.
    Friend Class PDFResources

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Inviare.PDFResources", GetType(PDFResources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Shared ReadOnly Property kreditine() As String
            Get
                Return ResourceManager.GetString("kreditine")
            End Get
        End Property

        Friend Shared ReadOnly Property pvmSaskaitaFaktura() As String
            Get
                Return ResourceManager.GetString("pvmSaskaitaFaktura")
            End Get
        End Property

        Friend Shared ReadOnly Property saskaitaFaktura() As String
            Get
                Return ResourceManager.GetString("saskaitaFaktura")
            End Get
        End Property

        Friend Shared ReadOnly Property serija() As String
            Get
                Return ResourceManager.GetString("serija")
            End Get
        End Property

        Friend Shared ReadOnly Property Nr() As String
            Get
                Return ResourceManager.GetString("Nr")
            End Get
        End Property

        Friend Shared ReadOnly Property pardavejas() As String
            Get
                Return ResourceManager.GetString("pardavejas")
            End Get
        End Property

        Friend Shared ReadOnly Property paslauguTiekejas() As String
            Get
                Return ResourceManager.GetString("paslauguTiekejas")
            End Get
        End Property

        Friend Shared ReadOnly Property pirkejas() As String
            Get
                Return ResourceManager.GetString("pirkejas")
            End Get
        End Property

        Friend Shared ReadOnly Property paslauguGavejas() As String
            Get
                Return ResourceManager.GetString("paslauguGavejas")
            End Get
        End Property

        Friend Shared ReadOnly Property imonesKodas() As String
            Get
                Return ResourceManager.GetString("imonesKodas")
            End Get
        End Property

        Friend Shared ReadOnly Property asmensKodas() As String
            Get
                Return ResourceManager.GetString("asmensKodas")
            End Get
        End Property

        Friend Shared ReadOnly Property pvmKodas() As String
            Get
                Return ResourceManager.GetString("pvmKodas")
            End Get
        End Property

        Friend Shared ReadOnly Property adresas() As String
            Get
                Return ResourceManager.GetString("adresas")
            End Get
        End Property

        Friend Shared ReadOnly Property telefonas() As String
            Get
                Return ResourceManager.GetString("telefonas")
            End Get
        End Property

        Friend Shared ReadOnly Property elPastas() As String
            Get
                Return ResourceManager.GetString("elPastas")
            End Get
        End Property

        Friend Shared ReadOnly Property bankas() As String
            Get
                Return ResourceManager.GetString("bankas")
            End Get
        End Property

        Friend Shared ReadOnly Property bankoKodas() As String
            Get
                Return ResourceManager.GetString("bankoKodas")
            End Get
        End Property

        Friend Shared ReadOnly Property bankoSaskaita() As String
            Get
                Return ResourceManager.GetString("bankoSaskaita")
            End Get
        End Property

        Friend Shared ReadOnly Property saskaitosData() As String
            Get
                Return ResourceManager.GetString("saskaitosData")
            End Get
        End Property

        Friend Shared ReadOnly Property apmoketiIki() As String
            Get
                Return ResourceManager.GetString("apmoketiIki")
            End Get
        End Property

        Friend Shared ReadOnly Property pavadinimas() As String
            Get
                Return ResourceManager.GetString("pavadinimas")
            End Get
        End Property

        Friend Shared ReadOnly Property matovnt() As String
            Get
                Return ResourceManager.GetString("matovnt")
            End Get
        End Property

        Friend Shared ReadOnly Property kaina() As String
            Get
                Return ResourceManager.GetString("kaina")
            End Get
        End Property

        Friend Shared ReadOnly Property kiekis() As String
            Get
                Return ResourceManager.GetString("kiekis")
            End Get
        End Property

        Friend Shared ReadOnly Property suma() As String
            Get
                Return ResourceManager.GetString("suma")
            End Get
        End Property

        Friend Shared ReadOnly Property nuolaidaStulpelio() As String
            Get
                Return ResourceManager.GetString("nuolaidaStulpelio")
            End Get
        End Property

        Friend Shared ReadOnly Property nuolaidaStulpelioProcentine() As String
            Get
                Return ResourceManager.GetString("nuolaidaStulpelioProcentine")
            End Get
        End Property

        Friend Shared ReadOnly Property sumaSuNuolaida() As String
            Get
                Return ResourceManager.GetString("sumaSuNuolaida")
            End Get
        End Property

        Friend Shared ReadOnly Property visoNuolaidu() As String
            Get
                Return ResourceManager.GetString("visoNuolaidu")
            End Get
        End Property

        Friend Shared ReadOnly Property tarpineSuma() As String
            Get
                Return ResourceManager.GetString("tarpineSuma")
            End Get
        End Property

        Friend Shared ReadOnly Property sumaBePVM() As String
            Get
                Return ResourceManager.GetString("sumaBePVM")
            End Get
        End Property

        Friend Shared ReadOnly Property pvm() As String
            Get
                Return ResourceManager.GetString("pvm")
            End Get
        End Property

        Friend Shared ReadOnly Property sumaSuPVM() As String
            Get
                Return ResourceManager.GetString("sumaSuPVM")
            End Get
        End Property

        Friend Shared ReadOnly Property sumaApmokėjimui() As String
            Get
                Return ResourceManager.GetString("sumaApmokėjimui")
            End Get
        End Property

        Friend Shared ReadOnly Property bendraSuma() As String
            Get
                Return ResourceManager.GetString("bendraSuma")
            End Get
        End Property

        Friend Shared ReadOnly Property sumaZodziais() As String
            Get
                Return ResourceManager.GetString("sumaZodziais")
            End Get
        End Property

        Friend Shared ReadOnly Property pastabos() As String
            Get
                Return ResourceManager.GetString("pastabos")
            End Get
        End Property

        Friend Shared ReadOnly Property saskaitaIsrase() As String
            Get
                Return ResourceManager.GetString("saskaitaIsrase")
            End Get
        End Property

        Friend Shared ReadOnly Property saskaitaGavo() As String
            Get
                Return ResourceManager.GetString("saskaitaGavo")
            End Get
        End Property

        Friend Shared ReadOnly Property informacijaMokejimui() As String
            Get
                Return ResourceManager.GetString("informacijaMokejimui")
            End Get
        End Property

        Friend Shared ReadOnly Property gavejas() As String
            Get
                Return ResourceManager.GetString("gavejas")
            End Get
        End Property

        Friend Shared ReadOnly Property nuolaida() As String
            Get
                Return ResourceManager.GetString("nuolaida")
            End Get
        End Property

        Friend Shared ReadOnly Property nuolaidaProcentine() As String
            Get
                Return ResourceManager.GetString("nuolaidaProcentine")
            End Get
        End Property

        Friend Shared ReadOnly Property tabPoIsrasanciuoju() As String
            Get
                Return ResourceManager.GetString("tabPoIsrasanciuoju")
            End Get
        End Property

        Friend Shared ReadOnly Property tabPoGaveju() As String
            Get
                Return ResourceManager.GetString("tabPoGaveju")
            End Get
        End Property

        Friend Shared ReadOnly Property tabPoData() As String
            Get
                Return ResourceManager.GetString("tabPoData")
            End Get
        End Property

        Friend Shared ReadOnly Property tabPoSumaZodziais() As String
            Get
                Return ResourceManager.GetString("tabPoSumaZodziais")
            End Get
        End Property

        Friend Shared ReadOnly Property tabPastabos() As String
            Get
                Return ResourceManager.GetString("tabPastabos")
            End Get
        End Property

        Friend Shared ReadOnly Property tabPasirasantys() As String
            Get
                Return ResourceManager.GetString("tabPasirasantys")
            End Get
        End Property
    End Class
End Namespace
