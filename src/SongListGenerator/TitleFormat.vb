Namespace SongListGenerator
''' <summary>
''' Every member has an explicit number, so inserting or reordering names leaves existing numeric
''' values unchanged.
''' </summary>
Friend Enum TitleFormat As Integer
    MP3_Standard = 0
    MP3_TA = 1
    MP3_IDTag = 2
    MP3G_Standard = 3
    MP3G_Baltimore = 4
    MP3G_DTA = 5
    MP3G_ATD = 6
    KMA_File = 7
    MP3G_D_AT = 8
    MP3G_TAD = 9
    TitleOnly = 10
    iTunes = 11
End Enum
End Namespace
