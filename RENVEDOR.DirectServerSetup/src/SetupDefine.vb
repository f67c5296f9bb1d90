''' <summary>
''' Groups the setup program's enumerations of image identifiers, language identifiers and
''' Shell32Icons values.
''' </summary>
Friend Class SetupDefine
    ''' <summary>
    ''' Stored as Short, with values grouped in ranges: single digits, from 10001, and from 15001.
    ''' </summary>
    Public Enum ImageIds As Short
        None = 0

        '標準Win32アイコン
        Infomation32 = 1
        Help32 = 2
        Alert32 = 3
        Exclamation32 = 4
        Save = 5
        Error32 = 6

        '標準Win16アイコン
        NoneFile = 10001
        FolderClose = 10002
        FolderOpen = 10003
        Floppy = 10004
        RemovableDisk = 10005
        LocalDisk = 10006
        NetworkDisk = 10007
        CDRom = 10008
        MyComputer = 10009
        MyNetwork = 10010
        ShutDown = 10011
        Trash = 10012
        Desktop = 10013
        Share = 10014
        Eject = 10015
        MyDocuments = 10016

        'その他のWin16アイコン
        Server = 10018

        'その他のWin32アイコン
        NoneFile32 = 15001
        Setup32 = 15002
        WizardTitle = 15003
        ListIcon = 15004
        EXEIcon = 15005

    End Enum

    ''' <summary>
    ''' None, with value 0, is what an unset LangIds variable holds.
    ''' </summary>
    Public Enum LangIds As Short
        None = 0
        ENG = 1
        JPN = 2
    End Enum

    ''' <summary>
    ''' Members reuse ImageIds names, so an image id can be paired with one of these values by name;
    ''' NoneFile and NoneFile32 share the value 0.
    ''' </summary>
    Public Enum Shell32Icons As Integer
        'Win16
        NoneFile = 0
        FolderClose = 3
        FolderOpen = 4
        Floppy = 6
        RemovableDisk = 7
        LocalDisk = 8
        NetworkDisk = 9
        CDRom = 11
        Server = 13
        MyComputer = 15
        MyNetwork = 18
        ShutDown = 27
        Trash = 31
        Desktop = 34
        Share = 85
        Eject = 122
        MyDocuments = 126
        'Win32
        NoneFile32 = 0
        Setup32 = 162
    End Enum
End Class
