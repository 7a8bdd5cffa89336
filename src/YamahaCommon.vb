Public Module YamahaCommon

    ' OpenFileDialog filter for Yamaha style files.
    Public Const validStyleExtensions As String = "Style files (*.sty;*.prs;*.bcs;*.sst)|*.sty;*.prs;*.bcs;*.sst|All files (*.*)|*.*"

End Module
