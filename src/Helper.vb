Module Helper

    ''' <summary>
    ''' Module-level. A failed parse in stringToInteger, such as an amount past the Integer range
    ''' once scaled, raises its error instead of returning the value of the last parse.
    ''' </summary>
    Dim convertedInteger As Integer
    ''' <summary>
    ''' Precision of the conversion under way: stringToIntegerForDB and stringToDecimal set it from
    ''' their argument before formatString reads it.
    ''' </summary>
    Dim fakturosTikslumas As Integer = 2
    Private Function stringToInteger(ByVal stringToConvert As String) As Integer
        Dim stringWithoutFormat As String = Replace(stringToConvert, ",", "")
        Try
            convertedInteger = Integer.Parse(stringWithoutFormat)
        Catch ex As Exception
            Throw
        End Try
        Return convertedInteger
    End Function
    Private Function formatString(ByVal stringToFormat As String) As String
        'jei nera tasko arba kablelio darom .00
        formatString = FormatNumber(Replace(stringToFormat, ".", ","), fakturosTikslumas, TriState.True, TriState.False, TriState.False)
    End Function

    Function stringToDecimal(ByVal stringToConvert As String, Optional ByVal tikslumas As Integer = 2) As Decimal
        fakturosTikslumas = tikslumas
        ' Continuing the example, 1250 / 10^2 gives 12.5.
        stringToDecimal = stringToInteger(formatString(stringToConvert)) / (10 ^ fakturosTikslumas)
    End Function

    Function stringToIntegerForDB(ByVal stringToConvert As String, Optional ByVal tikslumas As Integer = 2) As Integer
        ' A blank string is mapped to 0 before formatting.
        If stringToConvert.Trim = "" Then stringToConvert = "0"
        fakturosTikslumas = tikslumas
        stringToIntegerForDB = stringToInteger(formatString(stringToConvert))
    End Function

    ''' <summary>
    ''' Copies a table's rows into a grid that stays unbound, each value into the column whose
    ''' DataPropertyName names it, flags as True or False. For Mono's grid, which, bound to a table,
    ''' adds rows of its own or ends the program when a row is added in its row for new entries.
    ''' </summary>
    Sub uzpildytiLentele(lentele As DataGridView, duomenys As DataTable)
        lentele.Rows.Clear()
        For Each eilute As DataRow In duomenys.Rows
            Dim i As Integer = lentele.Rows.Add()
            For Each stulpelis As DataGridViewColumn In lentele.Columns
                If Not duomenys.Columns.Contains(stulpelis.DataPropertyName) Then Continue For
                Dim reiksme As Object = eilute(stulpelis.DataPropertyName)
                If TypeOf stulpelis Is DataGridViewCheckBoxColumn AndAlso Not IsDBNull(reiksme) Then reiksme = CBool(reiksme)
                lentele.Rows(i).Cells(stulpelis.Index).Value = reiksme
            Next
        Next
    End Sub

    ''' <summary>
    ''' The array has three slots; only the first two are filled. The default day of 0 comes back as
    ''' "00".
    ''' </summary>
    Public Function padWithZero(month As Integer, Optional day As Integer = 0) As String()
        Dim ats(2) As String
        If month < 10 Then
            ats(0) = "0" & month.ToString
        Else
            ats(0) = month.ToString
        End If

        If day < 10 Then
            ats(1) = "0" & day.ToString
        Else
            ats(1) = day.ToString
        End If

        Return ats
    End Function

    ''' <summary>
    ''' Leaves faktura unchanged when no Fakturos form is open; with several open, the first is
    ''' taken.
    ''' </summary>
    Sub gautiFakturosForma(ByRef faktura As Fakturos)
        Dim openForms = Application.OpenForms.OfType(Of Fakturos)
        If openForms.Count <> 0 Then
            faktura = openForms.FirstOrDefault()
        End If
    End Sub

    Public Function CleanInput(ByVal strIn As String) As String
        ' Replace invalid characters with empty strings.
        Try
            ' Keeps word characters, dots, @ and hyphens; everything else is removed.
            Return System.Text.RegularExpressions.
                Regex.Replace(strIn, "[^\w\.@-]", "")
        Catch ex As System.Text.RegularExpressions.RegexMatchTimeoutException ' If we timeout when replacing invalid characters, 
            ' we should return Empty.
            Return String.Empty
        End Try
    End Function

    Function ArProgramaRegistruota() As Boolean
        Dim licencijosInfo() As String = Registracija.GautiLicencijosInfo()
        If licencijosInfo Is Nothing Then
            ArProgramaRegistruota = False
        Else
            ' A non-Nothing result must hold at least two elements, both passed to TikrintiRakta.
            ArProgramaRegistruota = Registracija.TikrintiRakta(licencijosInfo(0), licencijosInfo(1))
        End If
    End Function

End Module
