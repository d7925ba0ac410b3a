''' <summary>
''' Holds the details of one server, the fields used for favourites, and the f_ filter settings that
''' filterserverdata reads and clearfilters resets.
''' </summary>
Module GlobalDeclarations 'Used to declare variables so they can be used in and out of forms
    Public hiddenstyle As New DataGridViewCellStyle
    Public url As String
    Public favselchange As Boolean
    Public favaddress As String
    Public favmapname As String
    Public favmission As String
    Public favplayers As String
    Public favmods As String
    Public favping As String
    Public favgamestatus As String
    Public addonscheckstatus As Boolean
    Public usingservermods As Boolean
    Public servermods() As String
    Public serverip As String
    Public serverport As String
    Public version As String
    Public servername As String
    Public mapname As String
    Public gametype As String
    Public playercount As String
    Public teamcount As String
    Public maxplayers As String
    Public gamestatus As String
    Public timelimit As Integer
    Public passworded As Integer
    Public mods As String
    Public dedicated As String
    Public platform As String
    Public language As String
    Public mission As String
    Public country As String
    Public ping As String
    Public f_servername As String
    Public f_publicserver As Boolean
    Public f_dediserver As Boolean
    ''' <summary>
    ''' These initial values match what clearfilters restores, and the text must stay identical to
    ''' the strings that filterserverdata compares against to skip the platform and country filters.
    ''' </summary>
    Public f_platform As String = "Any Platform"
    Public f_country As String = "Any Country"
    Public f_fullservers As Boolean
    Public f_emptyservers As Boolean
    Public f_waiting As Boolean
    Public f_mission As String
    Public f_map As String
    Public f_mods As String
    ''' <summary>
    ''' Zero means no player-count filter, and any positive value is the threshold.
    ''' </summary>
    Public f_playercount As Integer
    ''' <summary>
    ''' True keeps servers with fewer players than f_playercount, and False keeps servers with more.
    ''' </summary>
    Public f_lessthan As Boolean = True
End Module
