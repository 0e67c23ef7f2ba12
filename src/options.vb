''' <summary>
''' The values that the wizard's pages hand on to each other: _3_options sets the four option codes,
''' _4_path sets path (the game folder, without a trailing backslash), and _5_install reads all five.
''' </summary>
Module options
    Public path As String
    Public bg_option As String
    Public color_option As String
    Public proc_option As String
    Public succes_option As String
End Module
