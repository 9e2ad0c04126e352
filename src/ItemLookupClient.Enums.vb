''' <summary>
''' The option and result enums of ItemLookupClient (the members its own code uses; the main
''' form's Auto Lookup code is pointed at these names).
''' </summary>
Partial Public NotInheritable Class ItemLookupClient

    ''' <summary>Which catalog image row is taken for the cover.</summary>
    Public Enum ImageLevel
        none
        primary
        secondary
    End Enum

    ''' <summary>How closely a search result has to match.</summary>
    Public Enum SearchMode
        tryLooseMatch
        tryTightMatch
        tryStricktMatch
    End Enum

    Public Enum StatusLevel
        retrieve
        dontretrieve
    End Enum

    ''' <summary>fingerprint tries the fingerprint tool first, lastfm the file's own tags first.</summary>
    Public Enum LookupMode
        fingerprint
        lastfm
    End Enum

    ''' <summary>How the track is resolved inside the album found.</summary>
    Public Enum ResolveMode
        small
        large
    End Enum

    ''' <summary>retrieve also fetches the secondary (small) image.</summary>
    Public Enum SecondaryMode
        retrieve
        dontretrieve
    End Enum

    ''' <summary>Where a result came from; failed when nothing was found.</summary>
    Public Enum ResultSource
        fromSearch
        fromConsole
        fromLastfm
        failed
    End Enum

End Class
