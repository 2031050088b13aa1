' Gives a ListView the system small-icon image list and adds shell icons to it for file paths. The
' shared constructor asks SHGetFileInfo for that list once, by a file name alone, and keeps its
' handle in SmallImgList. GetIconIndex gets a small icon for a path, appends it to the same list
' and returns its new position. SetListViewImageList attaches the list to a ListView. An index
' from GetIconIndex only shows the right icon in a view that has been given this list.
Imports System.Windows.Forms
Imports System
Imports System.Runtime.InteropServices

Public Class AdministradorDeImagenes

    ''' <summary>
    ''' With IconIndex -1 the icon is appended, and the return value is its new index, or -1 if it
    ''' could not be added.
    ''' </summary>
    Public Declare Auto Function ImageList_ReplaceIcon Lib "comctl32" (ByVal hImageList As IntPtr, _
                                                                  ByVal IconIndex As Integer, ByVal hIcon As IntPtr) As Integer

    ''' <summary>
    ''' Frees an icon handle once its image has been copied into an image list.
    ''' </summary>
    Public Declare Ansi Function DestroyIcon Lib "user32.dll" (ByVal hIcon As IntPtr) As Integer

#Region " Estructuras API y Métodos "

#Region " Estructuras "

    ''' <summary>
    ''' The field order and the fixed string sizes must match the native structure. Auto picks the
    ''' Unicode form on current Windows, so the two names become inline buffers of MAX_PATH and 80
    ''' characters.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
    Public Structure SHFILEINFO
        Public hIcon As IntPtr
        Public iIcon As Integer
        Public dwAttributes As Integer
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=MAX_PATH)> _
        Public szDisplayName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80)> _
         Public szTypeName As String
    End Structure

    ''' <summary>
    ''' Values are combined with Or. LARGEICON is 0, so a large icon is the default whenever
    ''' SMALLICON is not set.
    ''' </summary>
    <Flags()> _
    Public Enum SHGFI
        ICON = 256    'get icon 
        DISPLAYNAME = 512    'get display name 
        TYPENAME = 1024    'get type name 
        ATTRIBUTES = 2048    'get attributes 
        ICONLOCATION = 4096    'get icon location 
        EXETYPE = 8192    'return exe type 
        SYSICONINDEX = 16384    'get system icon index 
        LINKOVERLAY = 32768    'put a link overlay on icon 
        SELECTED = 65536    'show icon in selected state 
        ATTR_SPECIFIED = 131072   'get only specified attributes 
        LARGEICON = 0    'get large icon 
        SMALLICON = 1    'get small icon 
        OPENICON = 2    'get open icon 
        SHELLICONSIZE = 4    'get shell size icon 
        PIDL = 8    'pszPath is a pidl 
        USEFILEATTRIBUTES = 16   'use passed dwFileAttribute 
        ADDOVERLAYS = &H20 'apply the appropriate overlays
        OVERLAYINDEX = &H40 'Get the index of the overlay
    End Enum

#End Region

    Private Declare Auto Function SHGetFileInfo Lib "shell32" _
                                            (ByVal pszPath As String, _
                                            ByVal dwFileAttributes As Integer, _
                                            ByRef sfi As SHFILEINFO, _
                                            ByVal cbsfi As Integer, _
                                            ByVal uFlags As Integer) As IntPtr


    ''' <summary>
    ''' Same call as the string overload, for use with the PIDL flag, where the first argument is an
    ''' item ID list pointer and not a path.
    ''' </summary>
    Private Declare Auto Function SHGetFileInfo Lib "shell32" _
                                            (ByVal ppidl As IntPtr, _
                                            ByVal dwFileAttributes As Integer, _
                                            ByRef sfi As SHFILEINFO, _
                                            ByVal cbsfi As Integer, _
                                            ByVal uFlags As Integer) As IntPtr


    Private Declare Auto Function SendMessage Lib "user32" (ByVal hWnd As IntPtr, _
                                            ByVal wMsg As Integer, _
                                            ByVal wParam As Integer, _
                                            ByVal lParam As IntPtr) As Integer

    ''' <summary>
    ''' Set once by the shared constructor and used by every call after it. With SYSICONINDEX the
    ''' shell returns this handle, so it is the shell's list and not one this class creates.
    ''' </summary>
    Private Shared SmallImgList As IntPtr

#End Region

#Region " Constantes "

    Private Const LVM_FIRST As Integer = 4096
    ''' <summary>
    ''' 4096 + 3 = 4099.
    ''' </summary>
    Private Const LVM_SETIMAGELIST As Integer = LVM_FIRST + 3
    Private Const LVSIL_NORMAL As Integer = 0
    Private Const LVSIL_SMALL As Integer = 1
    Private Const LVSIL_STATE As Integer = 2

    Private Const TV_FIRST As Int32 = &H1100
    ''' <summary>
    ''' &amp;H1100 + 9 = &amp;H1109.
    ''' </summary>
    Private Const TVM_SETIMAGELIST As Integer = (TV_FIRST + 9)
    Private Const TVSIL_NORMAL As Integer = 0
    Private Const TVSIL_STATE As Integer = 2

    Public Const MAX_PATH As Integer = 260
    Public Const FILE_ATTRIBUTE_NORMAL As Integer = &H80
    Public Const FILE_ATTRIBUTE_DIRECTORY As Integer = &H10

    Public Const NOERROR As Integer = 0
    Public Const S_OK As Integer = 0
    Public Const S_FALSE As Integer = 1

#End Region

    Private Shared shfitmp As SHFILEINFO
    ''' <summary>
    ''' The marshaled size of SHFILEINFO is passed as cbsfi so the shell knows how large the buffer
    ''' is. It is a field initializer, so it is set before the shared constructor body uses it.
    ''' </summary>
    Public Shared cbFileInfo As Integer = Marshal.SizeOf(shfitmp.GetType)

    Shared Sub New()

        Dim uf As Integer = CType(SHGFI.USEFILEATTRIBUTES Or _
            SHGFI.SMALLICON Or SHGFI.SYSICONINDEX, Integer)

        Dim sfitmp As SHFILEINFO = New SHFILEINFO

        ' USEFILEATTRIBUTES with FILE_ATTRIBUTE_NORMAL makes the shell go by the ".txt" extension
        ' alone, so no file has to exist. With SYSICONINDEX the return value is the image list
        ' handle.
        SmallImgList = SHGetFileInfo(".txt", FILE_ATTRIBUTE_NORMAL, sfitmp, cbFileInfo, uf)

    End Sub

    Public Shared Function GetIconIndex(ByVal path As String) As Integer

        Dim dwAttr As Integer
        ' The path is judged by its extension with normal file attributes, so a directory path
        ' gets a file icon.
        Dim uflags As Integer = SHGFI.USEFILEATTRIBUTES Or SHGFI.ICON Or SHGFI.SYSICONINDEX
        dwAttr = FILE_ATTRIBUTE_NORMAL
        Dim res As IntPtr
        Dim index As Integer

        Dim sfitmp As SHFILEINFO
        sfitmp = New SHFILEINFO

        res = SHGetFileInfo(path, dwAttr, sfitmp, cbFileInfo, CType(uflags Or SHGFI.SMALLICON, Integer))

        ' Each call appends a new entry, so two calls for the same extension add two copies and
        ' return two different indexes.
        index = ImageList_ReplaceIcon(SmallImgList, -1, sfitmp.hIcon)
        ' The list keeps its own copy of the image, so the handle from SHGetFileInfo is freed
        ' here.
        DestroyIcon(sfitmp.hIcon)

        Return index

    End Function

    Public Shared Sub SetListViewImageList(ByVal listView As System.Windows.Forms.ListView)

        ' LVSIL_SMALL makes this list supply the small icons for the view. The message result is
        ' not used.
        Dim res As Integer = SendMessage(listView.Handle, LVM_SETIMAGELIST, _
            LVSIL_SMALL, SmallImgList)

    End Sub

End Class
