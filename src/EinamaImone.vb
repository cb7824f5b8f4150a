''' <summary>
''' The company opened in Login (or just created in NaujaImone): its ID, the names of its eight
''' tables and its details, read by the forms, Sql and Faktura.
''' </summary>
Module EinamaImone
    Public ID As String
    Public gavejuLentele, fakturuLentele, fakturuDetalizacijuLentele, bankuLentele As String
    Public GavejuBankuLentele, pvmLentele, serijuLentele, SpausdinamuBankuLentele As String
    Public pavadinimas, imonesKodas, pvmKodas, adresas, telefonas, elPastas As String
    ''' <summary>"1" for a natural person, "0" for a company, as stored in Imones.</summary>
    Public arFizinisAsmuo As String
    Public pasirasantysis, pareigos, kaipVadinti, kasYraKodasLT, kasYraKodasEN As String
    Public arPvmMoketojas As Boolean
    Public ProgramRegistruota As Boolean
End Module
