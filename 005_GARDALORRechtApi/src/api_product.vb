''' <summary>
''' Describes a product as loaded through api_handler. Related data arrives nested: versions and
''' editions as lists, and current_release as a single api_release. The other members are display
''' texts, a last_change date that may be Nothing, and strings for info, ordering, help, release
''' notes, downloads and the teamviewer_ entries.
''' </summary>
Public Class api_product
 Inherits api_handler(Of api_product)


 ''' <summary>
 ''' products versions
 ''' </summary>
 Public Property versions As List(Of api_version)

 ''' <summary>
 ''' app editions
 ''' </summary>
 Public Property editions As List(Of api_edition)

 Public Property current_release As api_release

 Public Property last_change As Date?

 Public Property memo As String

 Public Property name As String

 Public Property title As String

 Public Property subtitle As String

 Public Property slogan As String

 Public Property kuerzel As String

 Public Property url_info As String

 Public Property url_order As String

 Public Property url_help As String

 Public Property image_logo As String

 Public Property url_releasenotes As String

 Public Property url_downloads As String

 Public Property teamviewer_url As String

 Public Property teamviewer_exe As String

 Public Property teamviewer_sha256 As String


End Class
