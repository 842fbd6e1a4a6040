''' <summary>
''' The explicit numbers are the integer values of the commands, so changing or reusing one changes
''' the meaning of values already stored or sent.
''' </summary>
Public Enum WebOrderCommands

    ''' <summary>
    ''' Erstellt einen Tagesbericht und speichert ihn in die Datenbank, falls er noch em Tag des Berichtes generiert wird
    ''' </summary>
    ErstelleTagesbericht = 0
    ''' <summary>
    ''' Erstellt einen Tagesbericht je MA für einen bestimmten Tag
    ''' </summary>
    ErstelleTagesberichtMitarbeiter = 1
    ''' <summary>
    ''' Erstellt einen Monatsbericht und speichert ihn in die Datenbank, falls er noch em Tag des Berichtes generiert wird
    ''' </summary>
    ErstelleMonatsbericht = 2
    ''' <summary>
    ''' Erstellt einen Tagesbericht inklusive aller Kellner für den Chef
    ''' </summary>
    ErstelleTagesberichtKellner = 3
    ''' <summary>
    ''' Erstellt einen Monatsbericht inklusive aller Kellner für den Chef
    ''' </summary>
    ErstelleMonatsberichtKellner = 4

    ''' <summary>
    ''' Inhalt einer Tischbestellung übernehmen und direkt abschliessen (Bezahlung kann nur im IntraSell ausgelöst werden)
    ''' </summary>
    abschliessen = 5
    ''' <summary>
    ''' Closes the table order like abschliessen, but without an invoice.
    ''' </summary>
    abschliessenOhneRechnung = 6
    print = 7

End Enum
