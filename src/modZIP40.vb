' Declares the managed entry points into the native sevZip40.dll: library setup, archive creation
' and extraction, encryption and comment handling, sequential entry reading and archive
' inspection. Each Declare maps a local name to the DLL export given in its Alias, so callers use
' the sevZIP_ or sevZip_ names while the DLL sees the alias. Plain ByVal strings use the default
' ANSI marshalling of Declare, and ByRef string buffers carry explicit MarshalAs attributes so the
' native side can write text back.
Imports System.Runtime.InteropServices

Module modZIP40

  ''' <summary>
  ''' SetEncryption receives this enum by value as its underlying Integer: emStandard is 0, and the
  ''' AES members follow as 1, 2 and 3 in the order listed.
  ''' </summary>
  Public Enum EncryptMode
    emStandard
    emAES128
    emAES192
    emAES256
  End Enum
  '################################################

  Declare Function sevZIP_Init Lib "sevZip40.dll" _
          Alias "InitZip" (ByVal sInit As String) As Boolean

  Declare Sub sevZIP_SetLanguage Lib "sevZip40.dll" _
          Alias "SetLanguage" (ByVal nLanguage As Integer)

  '0=no compression, 9=max.compression
  Declare Sub sevZIP_SetCompressionRate Lib "sevZip40.dll" _
          Alias "SetCompressionRate" (ByVal nRate As Integer)

  ''' <summary>
  ''' The local and exported names differ here: callers set a root directory, and the DLL receives
  ''' it under SaveFolderLocation.
  ''' </summary>
  Declare Sub sevZIP_SetRootDir Lib "sevZip40.dll" _
          Alias "SaveFolderLocation" (ByVal sRootPath As String)

  ''' <summary>
  ''' Unlike the other setters, this one returns a Boolean result that callers can check.
  ''' </summary>
  Declare Function sevZIP_SetTempPath Lib "sevZip40.dll" _
          Alias "SetTempPath" (ByVal sPath As String) As Boolean

  Declare Sub sevZIP_IncludeOnlyArchivFiles Lib "sevZip40.dll" _
          Alias "IncludeOnlyArchivFiles" (ByVal ArchivFiles As Boolean)

  Declare Sub sevZIP_IncludeHiddenFiles Lib "sevZip40.dll" _
          Alias "IncludeHiddenFiles" (ByVal HiddenFiles As Boolean)


  Declare Sub sevZIP_IncludeSystemFiles Lib "sevZip40.dll" _
          Alias "IncludeSystemFiles" (ByVal SystemFiles As Boolean)

  '########## Encryption-Code ##############
  Declare Sub sevZip_SetEncryption Lib "sevZip40.dll" _
        Alias "SetEncryption" (ByVal EncryptionMode As EncryptMode)

  Declare Function sevZip_IsPasswordProtected Lib "sevZip40.dll" _
        Alias "IsPasswordProtected" (ByVal sZipFile As String) As Boolean

  ''' <summary>
  ''' The result is a raw Integer rather than EncryptMode, so a caller comparing it with the enum
  ''' must convert it.
  ''' </summary>
  Declare Function sevZip_GetEncryption Lib "sevZip40.dll" _
        Alias "GetEncryption" (ByVal sZipFile As String) As Integer

  Declare Function sevZip_IsZipFile Lib "sevZip40.dll" _
        Alias "IsZipFile" (ByVal sZipFile As String) As Boolean

  ''' <summary>
  ''' The Ex variant adds hStatus. Window handles are passed as 32-bit Integer here, as in every
  ''' hStatus and hWnd parameter in this module.
  ''' </summary>
  Declare Function sevZIP_CheckZipFileEx Lib "sevZip40.dll" _
          Alias "CheckZipFileEx" (ByVal sZipFile As String, _
                                  ByVal sPassword As String, _
                                  ByVal hStatus As Integer) As Integer

  '########## Kommentar-Code ###############
  Declare Function sevZip_GetComment Lib "sevZip40.dll" _
        Alias "GetComment" (ByVal sZipFile As String, <MarshalAs(UnmanagedType.LPStr)> ByRef sComment As String) As Integer

  ''' <summary>
  ''' SetComment passes the comment by value, while GetComment receives it through a ByRef LPStr
  ''' buffer, so reading and writing use different marshalling.
  ''' </summary>
  Declare Function sevZip_SetComment Lib "sevZip40.dll" _
        Alias "SetComment" (ByVal sZipFile As String, ByVal sComment As String) As Integer


  '########## Sequentielles Lesen  #########
  Declare Function sevZip_OpenZip Lib "sevZip40.dll" _
        Alias "OpenZip" (ByVal sZipFile As String) As Integer

  ''' <summary>
  ''' ReadZip is part of the OpenZip/ReadZip/CloseZip group. The archive is opened by path, entries
  ''' are read by index into a ByRef LPStr buffer, and CloseZip takes no arguments, so the open
  ''' archive is state held inside the DLL between calls.
  ''' </summary>
  Declare Function sevZip_ReadZip Lib "sevZip40.dll" _
        Alias "ReadZip" (ByVal nIndex As Integer, <MarshalAs(UnmanagedType.LPStr)> ByRef sBuffer As String) As Integer

  Declare Sub sevZip_CloseZip Lib "sevZip40.dll" _
        Alias "CloseZip" ()

  ''' <summary>
  ''' There is no archive or index parameter, so the entry this call concerns comes from state held
  ''' inside the DLL.
  ''' </summary>
  Declare Sub sevZip_UnZipCurFile Lib "sevZip40.dll" _
        Alias "UnZipGetCurrentFile" (<MarshalAs(UnmanagedType.LPStr)> ByRef sFile As String)

  '########## Utility-Code #################
  Declare Function sevZIP_CheckZipFile Lib "sevZip40.dll" _
          Alias "CheckZipFile" (ByVal sZipFile As String, _
                                ByVal sPassword As String) As Integer

  ''' <summary>
  ''' UnZipEx extends UnZip with a file specification and an Integer subfolder flag. Both take a
  ''' password and an overwrite state.
  ''' </summary>
  Declare Function sevZIP_UnzipEx Lib "sevZip40.dll" _
          Alias "UnZipEx" (ByVal sZipFile As String, _
                           ByVal sDestPath As String, _
                           ByVal sFileSpec As String, _
                           ByVal nSubFolder As Integer, _
                           ByVal sPassword As String, _
                           ByVal nOverwriteState As Integer, _
                           ByVal hStatus As Integer) As Integer

  ''' <summary>
  ''' CancelZip and ZipProgress take no archive argument, so they refer to an operation already
  ''' running inside the DLL.
  ''' </summary>
  Declare Sub sevZIP_CancelZip Lib "sevZip40.dll" _
          Alias "CancelZip" ()

  Declare Function sevZIP_ZipProgress Lib "sevZip40.dll" _
          Alias "ZipProgress" () As Integer

  Declare Function sevZIP_ZipFolder Lib "sevZip40.dll" _
          Alias "ZipFolder" (ByVal sZipFile As String, _
                             ByVal sSourcePath As String, _
                             ByVal sPassword As String, _
                             ByVal nOverwrite As Integer, _
                             ByVal hStatus As Integer) As Integer

  Declare Function sevZIP_UnZip Lib "sevZip40.dll" _
          Alias "UnZip" (ByVal sZipFile As String, _
                         ByVal sDestPath As String, _
                         ByVal sPassword As String, _
                         ByVal nOverwriteState As Integer, _
                         ByVal hStatus As Integer) As Integer

  ''' <summary>
  ''' This flag is an Integer, unlike the Boolean Include setters.
  ''' </summary>
  Declare Sub sevZip_ResetArchivBit Lib "sevZip40.dll" _
          Alias "ResetArchiveBit" (ByVal ResetArchivBitOnZip As Integer)

  '########## Minimum Code #################
  Declare Function sevZIP_ZipFile Lib "sevZip40.dll" _
          Alias "ZipFile" (ByVal sZipFile As String, _
                           ByVal sSourceFile As String, _
                           ByVal sPassword As String, _
                           ByVal nOverwrite As Integer, _
                           ByVal hStatus As Integer) As Integer

  ''' <summary>
  ''' ZipAddFile has no password parameter, and ZipAddFileEx is the same call with one added.
  ''' </summary>
  Declare Function sevZIP_ZipAddFile Lib "sevZip40.dll" _
          Alias "ZipAddFile" (ByVal sZipFile As String, _
                              ByVal sFilesToAdd As String, _
                              ByVal nOverwrite As Integer, _
                              ByVal hStatus As Integer) As Integer

  Declare Function sevZIP_ZipAddFileEx Lib "sevZip40.dll" _
          Alias "ZipAddFileEx" (ByVal sZipFile As String, _
                                ByVal sFilesToAdd As String, _
                                ByVal sPassword As String, _
                                ByVal nOverwrite As Integer, _
                                ByVal hStatus As Integer) As Integer

  Declare Function sevZIP_ZipDeleteFile Lib "sevZip40.dll" _
          Alias "ZipDeleteFile" (ByVal sZipFile As String, _
                                 ByVal sFilesToDelete As String, _
                                 ByVal hStatus As Integer) As Integer

  Declare Function sevZIP_ZipFolderEx Lib "sevZip40.dll" _
          Alias "ZipFolderEx" (ByVal sZipFile As String, _
                               ByVal sSourcePath As String, _
                               ByVal sFileSpec As String, _
                               ByVal nSubFolder As Integer, _
                               ByVal sPassword As String, _
                               ByVal nOverwrite As Integer, _
                               ByVal hStatus As Integer) As Integer

  Declare Function sevZIP_ZipFileCount Lib "sevZip40.dll" _
          Alias "ZipFileCount" (ByVal sZipFile As String) As Integer

  ''' <summary>
  ''' ZipFileInfo takes a window handle instead of a buffer, while ZipFileInfoEx returns the entry
  ''' information as text.
  ''' </summary>
  Declare Function sevZIP_ZipFileInfo Lib "sevZip40.dll" _
          Alias "ZipFileInfo" (ByVal sZipFile As String, _
                               ByVal nIndex As Integer, _
                               ByVal hWnd As Integer) As Integer

  ''' <summary>
  ''' This buffer is marshalled explicitly as an ANSI BSTR, not as the LPStr of the other ByRef
  ''' strings, and the two layouts are not interchangeable.
  ''' </summary>
  Declare Function sevZIP_ZipFileInfoEx Lib "sevZip40.dll" _
          Alias "ZipFileInfoEx" (ByVal sZipFile As String, _
                                 ByVal nIndex As Integer, _
                                 <MarshalAs(UnmanagedType.AnsiBStr)> ByRef sBuffer As String) As Integer
End Module
