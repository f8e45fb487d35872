''' <summary>
''' Enumerations of named choices: current or last year or month or a range, edit actions, print or
''' PDF, customers or suppliers.
''' </summary>
Public Enum Periodo
    anno_corrente
    anno_scorso
    mese_corrente
    mese_scorso
    da_a
End Enum

Public Enum Stato
    tutti
End Enum

Public Enum analisi
    andamento
End Enum

Public Enum Inserisci_Modifica_Cancella
    Inserisci
    Modifica
    Cancella
End Enum

Public Enum Stampa_PDF
    Stampa
    PDF
End Enum

Public Enum Clienti_Fornitori
    Clienti
    Fornitori
End Enum
