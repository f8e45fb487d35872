Public Class ComboBoxTests
    Private Const Articoli As String = "create table articoli (ID int, nome nvarchar(50), titolare nvarchar(5), tipo nvarchar(5), stato nvarchar(5))"

    Private Shared Function Voci(ByVal combo As ComboBox) As String
        Return String.Join(",", combo.Items.Cast(Of Object).Select(Function(v) combo.GetItemText(v)))
    End Function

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
            db.riempi_combobox_con_where_e_due_and_embedded(combo, dset, "articoli", "nome", "ID", "titolare", "T1", "tipo", "A", "stato", "S")
            Assert.Equal("Bullone,Vite", Voci(combo))
        End Using
    End Sub
End Class
