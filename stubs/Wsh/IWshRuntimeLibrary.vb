' Stand-in for the Windows Script Host object model (the COM library IWshRuntimeLibrary, wshom.ocx):
' there is no COM here. WshShellClass makes shortcuts (a .lnk here is a small text file naming its
' target), and WshNetworkClass is the object CreateObject("WScript.Network") makes (VB's runtime finds
' it by its ProgId). Only the members the program calls.
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Global.IWshRuntimeLibrary

    ''' <summary>The shell object's interface (named by an Imports alias in frmRPWIP.Fields.vb).</summary>
    Public Interface WshShell
    End Interface

    ''' <summary>WScript.Shell: makes shortcuts and expands %VARIABLE% references.</summary>
    Public Class WshShellClass
        Implements WshShell

        ''' <summary>Opens the shortcut at PathLink; Save writes it.</summary>
        Public Function CreateShortcut(ByVal PathLink As String) As IWshShortcut
            Return New WshShortcutClass(PathLink)
        End Function

        Public Function ExpandEnvironmentStrings(ByVal Src As String) As String
            Return Environment.ExpandEnvironmentVariables(Src)
        End Function
    End Class

    Public Interface IWshShortcut
        Property TargetPath As String
        Property IconLocation As String
        Sub Save()
    End Interface

    ''' <summary>The shortcut object's interface (named by an Imports alias in frmRPAccount.ButtonsAndTabNames.vb).</summary>
    Public Interface WshShortcut
        Inherits IWshShortcut
    End Interface

    Public Class WshShortcutClass
        Implements WshShortcut

        Private ReadOnly m_strFullName As String

        Friend Sub New(ByVal PathLink As String)
            m_strFullName = PathLink
        End Sub

        Public Property TargetPath As String Implements IWshShortcut.TargetPath
        Public Property IconLocation As String Implements IWshShortcut.IconLocation

        ''' <summary>
        ''' Writes the shortcut file: its target and icon as text lines. Its folder (the desktop or
        ''' start menu, which Windows always has) is made if it is missing.
        ''' </summary>
        Public Sub Save() Implements IWshShortcut.Save
            Dim strFolder As String = Path.GetDirectoryName(m_strFullName)
            If strFolder <> "" Then
                Directory.CreateDirectory(strFolder)
            End If
            File.WriteAllText(m_strFullName, "TargetPath=" & TargetPath & vbCrLf & "IconLocation=" & IconLocation & vbCrLf)
        End Sub
    End Class

    ''' <summary>
    ''' WScript.Network: SetDefaultPrinter makes the named printer the default one, which the
    ''' reports then print to (stubs/Crystal names it in the print log).
    ''' </summary>
    <ProgId("WScript.Network")>
    Public Class WshNetworkClass

        Private Shared s_strDefaultPrinter As String = ""

        ''' <summary>The printer last made the default ("" until one is).</summary>
        Public Shared ReadOnly Property DefaultPrinter As String
            Get
                Return s_strDefaultPrinter
            End Get
        End Property

        Public Sub SetDefaultPrinter(ByVal Name As String)
            s_strDefaultPrinter = Name
        End Sub
    End Class

End Namespace
