Option Explicit On 

Partial Module modTypes

    Friend ReadOnly MIN_DATE As Date
    Friend strVersion As String
    ''' <summary>
    ''' strD decodes with this key. Changing it changes what every string passed to strD decodes to.
    ''' </summary>
    Friend strK As String = "I9G4TPPHBARXN3M2"

    Sub New()
        MIN_DATE = Date.Parse("1/1/0001")

        strVersion = strD("1F5C35473D3F3E") & " " & _
                    System.Diagnostics.FileVersionInfo.GetVersionInfo( _
                      System.Reflection.Assembly.GetExecutingAssembly.Location _
                      ).FileMajorPart & "." & _
                    System.Diagnostics.FileVersionInfo.GetVersionInfo( _
                      System.Reflection.Assembly.GetExecutingAssembly.Location _
                      ).FileMinorPart

    End Sub

    ''' <remarks>
    ''' Activity Level structure
    ''' </remarks>
    Friend Structure ActivityLevelStructure
        Dim Description As String
        Dim Value As Single
    End Structure

    ''' <remarks>
    ''' Webpage topic structure
    ''' </remarks>
    Friend Structure WebSiteTopic
        Dim Description As String
        Dim URL As String
        Dim NewDate As String
    End Structure

    ''' <remarks>
    ''' Data FormatEnum
    ''' </remarks>
    Friend Enum UnitType
        ''' <summary>
        ''' sngFormatData converts Out* values by the metric factor and In* values by its inverse.
        ''' Values outside 1 to 6 convert to 0.
        ''' </summary>
        InLength = 1                             ' English length unit
        InWeight = 2                             ' English weight unit
        InLiquid = 3                             ' English liquid unit
        OutLength = 4                            ' Metric length unit
        OutWeight = 5                            ' Metric weight unit
        OutLiquid = 6                            ' Metric liquid unit
    End Enum

End Module
