''' <summary>
''' Values that frmMain and frmSetup share: the status texts each side shows for DTR and RTS high
''' and low, and the program's folder.
''' </summary>
Module modGlobals

    Public gstrUserDtrHighA As String
    Public gstrUserDtrLowA As String
    Public gstrUserRtsHighA As String
    Public gstrUserRtsLowA As String

    Public gstrUserDtrHighB As String
    Public gstrUserDtrLowB As String
    Public gstrUserRtsHighB As String
    Public gstrUserRtsLowB As String

    ''' <summary>
    ''' The folder the program runs from; the help file lies there.
    ''' </summary>
    Public mgstrAppPath As String = My.Application.Info.DirectoryPath

End Module
