''' <summary>
''' The German states, stored as Integer in My.Settings.Land and in the calendar file.
''' </summary>
Public Enum Bundesland
    BadenWürttemberg
    Bayern
    Berlin
    Brandenburg
    Bremen
    Hamburg
    Hessen
    MecklenburgVorpommern
    Niedersachsen
    NordrheinWestfalen
    RheinlandPfalz
    Saarland
    Sachsen
    SachsenAnhalt
    SchleswigHolstein
    Thüringen
End Enum
