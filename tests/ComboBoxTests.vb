''' <summary>
''' Tests the DATABASE methods that fill list controls. Each test places a ComboBox or grid column
''' in a form, fills it from a small table, then checks the shown texts, the bound members or the
''' side array of IDs.
''' </summary>
Public Class ComboBoxTests
    Private Const Articoli As String = "create table articoli (ID int, nome nvarchar(50), titolare nvarchar(5), tipo nvarchar(5), stato nvarchar(5))"

    ''' <summary>
    ''' Joins the items' shown texts with commas, since GetItemText gives the DisplayMember value
    ''' for bound rows.
    ''' </summary>
    Private Shared Function Voci(ByVal combo As ComboBox) As String
        Return String.Join(",", combo.Items.Cast(Of Object).Select(Function(v) combo.GetItemText(v)))
    End Function

    <Fact>
    Sub J9_riempie_una_ComboBox()
        Dim db = ConClienti()
        Using form As New Form()
            Dim combo As New ComboBox()
            ' Binding needs the BindingContext that a control gets from its parent form, and
            ' without the form the combo can stay empty.
            form.Controls.Add(combo)
            Dim dset As DataSet = Nothing
            db.riempi_combobox(combo, dset, "clienti", "nome", "ID")
            Assert.Equal("Bianchi,Rossi,Verdi", Voci(combo))
            Assert.Equal("nome", combo.DisplayMember)
            Assert.Equal("ID", combo.ValueMember)
            combo.SelectedIndex = 1
            ' Index 1 is Rossi in name order, and its ID through ValueMember is 1.
            Assert.Equal(1, CInt(combo.SelectedValue))
        End Using
    End Sub

    <Fact>
    Sub J9_Items_e_array_combobox_al_passo()
        Dim db = ConClienti()
        Using form As New Form()
            Dim combo As New ComboBox()
            form.Controls.Add(combo)
            ' This stale item must be gone afterwards, so the method clears Items before filling.
            combo.Items.Add("vecchio")
            db.selezione_con_where_classico(combo, "nome", "ID", "clienti", "citta", "Roma")
            Assert.Equal("Rossi,Verdi", Voci(combo))
            ' array_combobox holds the IDs as text, index for index with Items.
            Assert.Equal({"1", "3"}, db.array_combobox)
        End Using
    End Sub

    <Fact>
    Sub J10_riempie_la_colonna_combo_di_una_griglia()
        Dim db = ConClienti()
        Using form As New Form()
            Dim griglia As New DataGridView()
            form.Controls.Add(griglia)
            Dim colonna As New DataGridViewComboBoxColumn() With {.Name = "colCliente"}
            griglia.Columns.Add(colonna)
            db.popolacombobox_di_un_datagridview(griglia, "colCliente", "nome", "clienti")
            Assert.Equal({"Bianchi", "Rossi", "Verdi"}, colonna.Items.Cast(Of Object).ToArray())
            ' The second fill after this insert must rebuild the list rather than append to it,
            ' and Aldi sorts first.
            db.Inserisci_3("clienti", "ID, nome, citta", 4, "Aldi", "Roma")
            db.popolacombobox_di_un_datagridview(griglia, "colCliente", "nome", "clienti")
            Assert.Equal({"Aldi", "Bianchi", "Rossi", "Verdi"}, colonna.Items.Cast(Of Object).ToArray())
        End Using
    End Sub

    <Fact>
    Sub Due_and_tengono_fuori_le_righe_di_altri()
        Dim db = NuovoDatabase(Articoli)
        db.Inserisci_5("articoli", "ID, nome, titolare, tipo, stato", 1, "Vite", "T1", "A", "S")
        db.Inserisci_5("articoli", "ID, nome, titolare, tipo, stato", 2, "Bullone", "T1", "A", "S")
        db.Inserisci_5("articoli", "ID, nome, titolare, tipo, stato", 3, "Dado", "T1", "B", "S")
        db.Inserisci_5("articoli", "ID, nome, titolare, tipo, stato", 4, "Chiodo", "T2", "A", "S")
        db.Inserisci_5("articoli", "ID, nome, titolare, tipo, stato", 5, "Rondella", "T2", "B", "S")
        Using form As New Form()
            Dim combo As New ComboBox()
            form.Controls.Add(combo)
            Dim dset As DataSet = Nothing
            ' Only rows 1 and 2 match titolare T1, tipo A and stato S. Dado fails on tipo and
            ' Chiodo on titolare, and the names come back sorted.
            db.riempi_combobox_con_where_e_due_and_embedded(combo, dset, "articoli", "nome", "ID", "titolare", "T1", "tipo", "A", "stato", "S")
            Assert.Equal("Bullone,Vite", Voci(combo))
        End Using
    End Sub
End Class
