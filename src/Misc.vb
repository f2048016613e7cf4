' Groups small helpers that share no state. One backs up the dashboard database once per program
' version, and one checks for an internet connection by requesting a fixed web address. Another
' reads a DataRow column with a fallback, and another loads a whole file into bytes. The last user
' name is stored and read under one registry value of the current user; SaveUserName writes the
' shared _gstrUserName there, and GetUserName seeds a default when the key is absent.
Imports System
Imports System.IO
Imports Microsoft.Win32
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Linq
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils

Imports DevExpress.XtraCharts.Native
Imports DevExpress.XtraPrinting
Imports System.Drawing.Printing
Imports DevExpress.XtraReports.UI

Imports DevExpress.XtraPrinting.Native
Imports DevExpress.XtraPrinting.Drawing
Imports System.Net

Module Misc

    Public Sub BackupData()
        ' The version number names the backup folder. An existing folder means the backup for that
        ' version has already happened, so it is skipped.
        Dim strVersion As Double = VersionNumber()
        Dim strPath As String = My.Application.Info.DirectoryPath
        Dim DirBackup As New IO.DirectoryInfo(strPath & "\Backup\" & strVersion)
        Try
            ' Check if we need to create backups
            If Not DirBackup.Exists Then
                DirBackup.Create()
                Dim strFileFrom As String
                Dim strFileTo As String
                strFileFrom = strPath & "\Dashboard.ddb"
                strFileTo = DirBackup.FullName & "\Dashboard.ddb"
                ' A missing database file still leaves the new, empty folder behind, which blocks
                ' later attempts for this version.
                If IO.File.Exists(strFileFrom) Then IO.File.Copy(strFileFrom, strFileTo, True)
            End If
        Catch ex As Exception
            ' Failures go only to the console, not to the log file.
            Console.WriteLine("The process failed: {0}", ex.ToString())
        End Try
    End Sub
    Public Sub LoopGrids()

    End Sub
    ''' <summary>
    ''' A successful response returns True. Any exception, such as no network, a timeout or an HTTP
    ''' error status, returns False.
    ''' </summary>
    Public Function IsConnectionAvailable() As Boolean
        ' Just a fast ping to a site that's going to be available if there's a connection
        Dim Url = New System.Uri("http://www.google.com/")
        Dim Request = WebRequest.Create(Url)

        Try
            ' Attempt to get a response from the site.
            Dim Response As WebResponse = Request.GetResponse
            ' Success.
            Response.Close()
            ' Release the WebRequest resource.
            Request = Nothing
            Return True
        Catch Exp As Exception
            ' Failure.
            Request = Nothing
            Return False
        End Try
    End Function

    Public Function GetColumnValue(ByVal Row As DataRow, ByVal strColumnName As String, Optional ByVal strNullValue As String = "") As String
        Try
            If Row.Table.Columns.Contains(strColumnName) Then
                ' Empty text is replaced only when a non-empty default was given. For example, a
                ' DBNull cell with default "0" gives "0". A missing column returns the default,
                ' and any exception returns empty text.
                If Row.Item(strColumnName).ToString = "" And strNullValue <> "" Then
                    Return strNullValue
                Else
                    Return Row.Item(strColumnName).ToString
                End If
            Else
                Return strNullValue
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function
    Public Function FileBuff(ByVal FilePath As String) As Object
        'Creates a buff of byte() known as bytBuffer
        Using fsFile = New FileStream(FilePath, FileMode.Open, FileAccess.Read, FileShare.Read)
            ' The upper bound is Length - 1, so an empty file gives a zero-length array. The Byte
            ' array is returned as Object.
            Dim bytBuffer(fsFile.Length - 1) As Byte
            fsFile.Read(bytBuffer, 0, fsFile.Length)
            Return bytBuffer
        End Using
    End Function
    Public Function GetUserName() As String
        Try
            ' A missing key is created and seeded with Admin, so the first call returns Admin. Any
            ' failure returns empty text.
            Dim rkSoftware As RegistryKey = My.Computer.Registry.CurrentUser
            Dim rkUserName As RegistryKey = rkSoftware.OpenSubKey("SOFTWARE\VB and VBA Program Settings\iGuide", True)
            Dim strUserName As String
            If rkUserName Is Nothing Then
                ' If the registry key doesn't exist create it with a default user name
                My.Computer.Registry.CurrentUser.CreateSubKey("SOFTWARE\VB and VBA Program Settings\iGuide")
                rkUserName = rkSoftware.OpenSubKey("SOFTWARE\VB and VBA Program Settings\iGuide", True)
                rkUserName.SetValue("LastUserName", "Admin")
                strUserName = rkUserName.GetValue("LastUserName")
                rkUserName.Close()
            Else
                strUserName = rkUserName.GetValue("LastUserName")
                rkUserName.Close()
            End If
            Return strUserName
        Catch ex As Exception
            Return ""
        End Try
    End Function
    Public Sub SaveUserName()
        Try
            Dim rkSoftware As RegistryKey = My.Computer.Registry.CurrentUser
            Dim rkUserName As RegistryKey = rkSoftware.OpenSubKey("SOFTWARE\VB and VBA Program Settings\iGuide", True)

            ' The key is created when missing, with the same path and value name that GetUserName
            ' reads. Errors go only to the console.
            If rkUserName Is Nothing Then
                ' If the registry key doesn't exist create a new registry key
                My.Computer.Registry.CurrentUser.CreateSubKey("SOFTWARE\VB and VBA Program Settings\iGuide")
                rkUserName = rkSoftware.OpenSubKey("SOFTWARE\VB and VBA Program Settings\iGuide", True)
                rkUserName.SetValue("LastUserName", _gstrUserName)
                rkUserName.Close()
            Else
                rkUserName.SetValue("LastUserName", _gstrUserName)
                rkUserName.Close()
            End If
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
    End Sub

End Module
