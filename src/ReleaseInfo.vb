''' <summary>
''' Holds the release details of the application
''' </summary>
''' <remarks></remarks>
Public NotInheritable Class ReleaseInfo

    Private _releaseDateText As String = String.Empty
    ''' <summary>
    ''' The constructor always replaces this initial value with 2009.
    ''' </summary>
    Private _releaseYear As UInteger = 1899UI
    Private _productName As String = String.Empty
    Private _companyName As String = String.Empty
    Private _copyright As String = String.Empty
    Private _releaseDate As DateTime = DateTime.MinValue
    Private _formattedDate As String = String.Empty
    ''' <summary>
    ''' Taken from the metadata of the assembly containing this class when the instance is created.
    ''' </summary>
    Private _version As Version = GetType(ReleaseInfo).Assembly.GetName().Version

    Public Sub New()

        _releaseYear = 2009UI
        _copyright = ""
        _productName = ""
        _companyName = ""
        _releaseDateText = ""

        ' Parse the release date, keep the default if it cannot be parsed
        Dim parsedDate As DateTime = Utilities.ParseDate(_releaseDateText)
        ' ParseDate returning DateTime.MinValue means no date was parsed, so _releaseDate keeps
        ' its MinValue default.
        If DateTime.Compare(parsedDate, DateTime.MinValue) <> 0 Then
            _releaseDate = parsedDate
        End If

    End Sub

    Public Function GetReleaseYear() As UInteger
        Return _releaseYear
    End Function

    Public Function GetProductName() As String
        Return _productName
    End Function

    Public Function GetCompanyName() As String
        Return _companyName
    End Function

    Public Function GetCopyright() As String
        Return _copyright
    End Function

    Public Function GetReleaseDate() As DateTime
        Return _releaseDate
    End Function

    ''' <summary>
    ''' Returns the same value as GetReleaseDate.
    ''' </summary>
    Public Function GetBuildDate() As DateTime
        Return _releaseDate
    End Function

    Public Function GetMajorVersion() As String
        Return _version.Major.ToString
    End Function

    Public Function GetMinorVersion() As String
        Return _version.Minor.ToString
    End Function

    Public Function GetBuildNumber() As String
        Return _version.ToString(2)
    End Function

    Public Function GetVersionText() As String
        Return _version.ToString(3)
    End Function

    Public Function GetReleaseDateText() As String
        ' Formatted again on each call, so the text always follows the current _releaseDate.
        _formattedDate = Utilities.FormatDate(_releaseDate)
        Return _formattedDate
    End Function

End Class
