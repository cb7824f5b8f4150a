' Fetches orders from a WooCommerce shop, lists them in a grid, and shows one chosen order in
' detail on a second tab. From there the order can prefill a new invoice on the Fakturos form or
' be printed as small item-name labels in a PDF. `BtnUzkrautiUzsakymus_Click` fills `orders`, and
' viewing a row looks its id up in that list and stores the result in `einamasUzsakymas`. The
' invoice menu items and the label button read only that stored order, so orders must be loaded
' and one viewed before they are used.
Imports MigraDocCore.DocumentObjectModel.Tables
Imports MigraDocCore.Rendering
Imports WooCommerceNET.WooCommerce.v3
Imports System.IO
Imports MigraDocCore.DocumentObjectModel

Public Class Uzsakymai
    ''' <summary>
    ''' Built once per form instance from the saved settings, so changed settings take effect only
    ''' for a newly created form.
    ''' </summary>
    Private ReadOnly rest As New WooCommerceNET.RestAPI(My.Settings.restAPIUrl, My.Settings.vartotojoRaktas, My.Settings.vartotojoSlapt, True)
    Private ReadOnly wc As New WooCommerceNET.WooCommerce.v3.WCObject(rest)
    ''' <summary>
    ''' Holds only the most recently fetched page of orders; a successful load replaces it whole,
    ''' and the detail lookup searches nothing else.
    ''' </summary>
    Dim orders As List(Of WooCommerceNET.WooCommerce.v3.Order)
    ''' <summary>
    ''' Set at the end of `UzkrautiUzsakyma` and read by the invoice and label handlers, so it
    ''' always refers to the last order viewed.
    ''' </summary>
    Private einamasUzsakymas As WooCommerceNET.WooCommerce.v3.Order

    Private Sub Uzsakymai_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Offers ten page sizes, 10, 20 … 100; selecting index 0 makes 10 the default sent as
        ' `per_page`.
        For i = 10 To 100 Step 10
            ListBoxUzsakymuSkaicius.Items.Add(i)
        Next
        ListBoxUzsakymuSkaicius.SelectedIndex = 0
    End Sub
    Private Sub PerduotiEilute()

        Try
            ' Takes the first cell of the first selected row, which the load handler fills with
            ' the order id; with no row selected, `SelectedRows(0)` throws the exception caught
            ' below.
            Dim pasirinktasUzsakymoID As String = DataGridViewUzsakymai.SelectedRows(0).Cells(0).Value()
            UzkrautiUzsakyma(pasirinktasUzsakymoID)
        Catch ex As ArgumentOutOfRangeException
            MessageBox.Show("Nepasirinkta nei viena eilutė!")
        End Try

    End Sub

    Private Sub BtnPerziureti_Click(sender As Object, e As EventArgs) Handles BtnPerziureti.Click
        PerduotiEilute()
    End Sub

    Private Sub UzkrautiUzsakyma(pasirinktasUzsakymoID As String)

        Dim tarpineSuma As Decimal = 0
        Dim visoKiekis As Decimal = 0

        DataGridViewPerziura.Rows.Clear()

        ' This local shadows the field, and the field is assigned only at the end, after every
        ' control has been filled from the found order.
        Dim einamasUzsakymas As Order = orders.Find(Function(x) x.id = pasirinktasUzsakymoID)
        TxtUzsakymoID.Text = einamasUzsakymas.id
        TxtUzsakovas.Text = einamasUzsakymas.billing.first_name & " " & einamasUzsakymas.billing.last_name
        TxtTelefonas.Text = einamasUzsakymas.billing.phone
        TxtElpastas.Text = einamasUzsakymas.billing.email
        TxtBendraSuma.Text = einamasUzsakymas.total
        TxtPristatymoKaina.Text = einamasUzsakymas.shipping_total
        TxtUzsakymoData.Text = einamasUzsakymas.date_created

        ' When the second address line is empty it is left out, so the joined address has no empty
        ' segment between two commas.
        If einamasUzsakymas.billing.address_2 = "" Then
            TxtPristatymoAdresas.Text = einamasUzsakymas.billing.address_1 & ", " & einamasUzsakymas.billing.postcode &
            ", " & einamasUzsakymas.billing.city & ", " & einamasUzsakymas.billing.state & ", " & einamasUzsakymas.billing.country
        Else
            TxtPristatymoAdresas.Text = einamasUzsakymas.billing.address_1 & ", " & einamasUzsakymas.billing.address_2 & ", " & einamasUzsakymas.billing.postcode &
            ", " & einamasUzsakymas.billing.city & ", " & einamasUzsakymas.billing.state & ", " & einamasUzsakymas.billing.country
        End If

        ' Only the first shipping line's method title is shown; an order with none shows none.
        TxtPristatymoBudas.Text = einamasUzsakymas.shipping_lines.FirstOrDefault()?.method_title

        ' Three shop status codes get Lithuanian labels and any other code is shown unchanged; the
        ' grid uses the same mapping when orders are loaded.
        Select Case einamasUzsakymas.status
            Case "processing"
                TxtUzsakymoStatusas.Text = "Vykdomas"
            Case "on-hold"
                TxtUzsakymoStatusas.Text = "Sustabdytas"
            Case "completed"
                TxtUzsakymoStatusas.Text = "Įvykdytas"
            Case Else
                TxtUzsakymoStatusas.Text = einamasUzsakymas.status
        End Select

        ' Adds one preview row per line item while summing item totals and quantities. For
        ' example, items with totals 10 and 5.50 and quantities 2 and 1 give a subtotal of 15.50
        ' and a quantity of 3. Shipping is not part of this subtotal.
        For Each i In einamasUzsakymas.line_items
            Dim indx As Integer = DataGridViewPerziura.Rows.Add
            With DataGridViewPerziura.Rows(indx)
                .Cells("colItemID").Value = i.product_id
                .Cells("colItemName").Value = i.name
                .Cells("colItemQty").Value = i.quantity
                .Cells("colItemPrice").Value = i.price
                .Cells("colItemTotal").Value = i.total
            End With
            tarpineSuma = tarpineSuma + i.total
            visoKiekis = visoKiekis + i.quantity
        Next

        TxtTarpineSuma.Text = tarpineSuma.ToString
        TxtVisoKiekis.Text = visoKiekis.ToString
        TabControlUzsakymai.SelectTab("TabPagePerziura")
        Me.einamasUzsakymas = einamasUzsakymas
    End Sub

    Private Sub BtnGriztiISarasa_Click(sender As Object, e As EventArgs) Handles BtnGriztiISarasa.Click
        TabControlUzsakymai.SelectTab("TabPageUzsakymai")
    End Sub

    Private Sub BtnIsankstineUzsakymui_Click(sender As Object, e As EventArgs) Handles BtnIsankstineUzsakymui.Click
        ' Opens the invoice menu against the button's left edge, just below it, because the y
        ' offset equals the button's height.
        ContextMenuGeneruotiSask.Show(BtnIsankstineUzsakymui, 0, BtnIsankstineUzsakymui.Height)
    End Sub

    ''' <summary>
    ''' This handler and the next differ only in the Boolean passed to
    ''' `uzpildytiUzsakymoDuomenimis`; both fill the invoice from the last viewed order.
    ''' </summary>
    Private Sub ToolStripGeneruotiVisasEil_Click(sender As Object, e As EventArgs) Handles ToolStripGeneruotiVisasEil.Click
        gautiFakturosForma(Fakturos)
        Fakturos.tabcontrolFakturos.SelectTab("tabNaujas")
        Fakturos.Show()
        ' Starts a new invoice as the main window does, also when the page was already selected
        ' for a viewed or edited invoice.
        Fakturos.kurtiNaujaFaktura()
        Fakturos.uzpildytiUzsakymoDuomenimis(einamasUzsakymas, False)
    End Sub

    Private Sub ToolStripGeneruotiVienaEil_Click(sender As Object, e As EventArgs) Handles ToolStripGeneruotiVienaEil.Click
        gautiFakturosForma(Fakturos)
        Fakturos.tabcontrolFakturos.SelectTab("tabNaujas")
        Fakturos.Show()
        Fakturos.kurtiNaujaFaktura()
        Fakturos.uzpildytiUzsakymoDuomenimis(einamasUzsakymas, True)
    End Sub

    Private Sub DataGridViewUzsakymai_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViewUzsakymai.CellMouseDoubleClick
        PerduotiEilute()
    End Sub

    ''' <summary>
    ''' Builds a label PDF sized for a small label, with one table of item names from the viewed
    ''' order, then saves it to the invoice folder and opens it.
    ''' </summary>
    Private Sub BtnSpausdintiEtiketes_Click(sender As Object, e As EventArgs) Handles BtnSpausdintiEtiketes.Click

        ' Sukuriam dokumentą
        ' =============================================
        Dim document As New Document()

        ' Pagrindinis dokumento šriftas
        ' =============================================
        Dim font As MigraDocCore.DocumentObjectModel.Font

        font = New MigraDocCore.DocumentObjectModel.Font()
        font.Size = "12pt"                                      ' nustatom šrifto dydį
        font.Name = "Times New Roman"                           ' nustatom šrifto pavadinimą


        ' Sekcija
        ' =============================================
        Dim section As Section
        section = document.AddSection()       ' sukuriam naują sekciją

        ' Nustatom lapo išmatavimus ir paraštes
        ' ====================================================================

        section.PageSetup.PageHeight = "18mm"
        ' The page is 40 mm wide and 18 mm high; the plain numbers given as margins are read by
        ' MigraDoc as points.
        section.PageSetup.PageWidth = "40mm"
        section.PageSetup.TopMargin = 4
        section.PageSetup.LeftMargin = 2

        ' Sukuriam lentelę
        Dim table As Table = section.AddTable()

        ' Pridėme stulpelius į lentelę
        table.AddColumn()
        ' Two columns, because the loop below places two item names side by side on each row.
        table.AddColumn()

        section.AddParagraph()

        ' The items of the order shown, two to a row
        Dim row As Row = Nothing
        ' An even index starts a new row and `i Mod 2` picks its cell. For example, three items
        ' fill the first row with items 0 and 1, and the second row with item 2 and an empty cell.
        ' An order with no items gives a table with no rows.
        For i = 0 To einamasUzsakymas.line_items.Count - 1
            If i Mod 2 = 0 Then
                ' Pridedame lentelės eilutę
                row = table.AddRow()
                row.HeadingFormat = False

                ' nustatom sulygiavimą
                row.Format.Alignment = ParagraphAlignment.Justify
            End If

            ' užpildom lentelę tekstu
            row.Cells(i Mod 2).AddParagraph(einamasUzsakymas.line_items(i).name)
        Next

        document.UseCmykColor = True

        ' Kuriam PDF dokumentą iš MigraDoc dokumento
        ' ==============================================
        Dim pdfRenderer As New PdfDocumentRenderer(True)
        pdfRenderer.Document = document
        pdfRenderer.RenderDocument()

        ' A fixed file name, so each run overwrites the previous label file in the invoice folder.
        Dim failoPav As String = "etikete.pdf"
        Dim filePath As String = Path.Combine(My.Settings.FakturuSaugojimoKelias, failoPav)

        'Išsaugom dokumentą
        Try
            ' Saving fails with an IOException when another program holds the file open, which the
            ' message tells the user.
            pdfRenderer.PdfDocument.Save(filePath)
        Catch ex As IOException
            MessageBox.Show("Failas " & filePath & " jau atidarytas PDF peržiūros programoje. Uždarykite jį ir bandykite vėl.")
        End Try

        Try
            ' Starting a process with a document path opens it in the program associated with PDF
            ' files.
            Process.Start(filePath)
        Catch ex As Exception
            MessageBox.Show("Klaida atidarant PDF failą.")
        End Try

    End Sub

    ''' <summary>
    ''' Fetches one page of orders of the chosen size and rebuilds the list grid from it.
    ''' </summary>
    Private Async Sub BtnUzkrautiUzsakymus_Click(sender As Object, e As EventArgs) Handles BtnUzkrautiUzsakymus.Click


        Dim parameters = New Dictionary(Of String, String)
        ' The selected item is one of the integers added at load, turned into text for the query
        ' string.
        parameters.Add("per_page", Me.ListBoxUzsakymuSkaicius.SelectedItem.ToString)
        ' After the Await, execution resumes on the UI thread, so the grid is filled directly. A
        ' failed request leaves the list as it was.
        Dim result As List(Of Order)
        Try
            result = Await wc.Order.GetAll(parameters)
        Catch ex As Exception
            MessageBox.Show("Klaida gaunant užsakymus iš parduotuvės!")
            Exit Sub
        End Try

        ' Replaced only after a successful request, so an earlier list stays usable for viewing
        ' when a fetch fails.
        orders = result

        ' Clears the grid first so rows from a previous load are not mixed in with the new ones.
        DataGridViewUzsakymai.Rows.Clear()

        For Each i In orders
            Dim indx As Integer = DataGridViewUzsakymai.Rows.Add
            With DataGridViewUzsakymai.Rows(indx)

                .Cells("colID").Value = i.id
                .Cells("colData").Value = i.date_created

                Select Case i.status
                    Case "processing"
                        .Cells("colStatusas").Value = "Vykdomas"
                    Case "on-hold"
                        .Cells("colStatusas").Value = "Sustabdytas"
                    Case "completed"
                        .Cells("colStatusas").Value = "Įvykdytas"
                    Case Else
                        .Cells("colStatusas").Value = i.status
                End Select

                .Cells("colSuma").Value = i.total
                .Cells("colUzsakovas").Value = i.billing.first_name & " " & i.billing.last_name
                If i.billing.address_2 = "" Then
                    .Cells("colPristatymoAdresas").Value = i.billing.address_1 & ", " & i.billing.postcode &
            ", " & i.billing.city & ", " & i.billing.state & ", " & i.billing.country
                Else
                    .Cells("colPristatymoAdresas").Value = i.billing.address_1 & ", " & i.billing.address_2 & ", " & i.billing.postcode &
            ", " & i.billing.city & ", " & i.billing.state & ", " & i.billing.country
                End If
                .Cells("colTelefonas").Value = i.billing.phone
                ' Emails are lower-cased in the list only; the detail view shows them as the shop
                ' returned them.
                .Cells("colEmail").Value = i.billing.email.ToLower
            End With
        Next

    End Sub
End Class
