' Holds program-wide settings and runtime flags as public module fields, which any code in the
' project can read and change without qualification. It also declares native Windows functions
' from user32, shell32, shlwapi and kernel32 for use elsewhere. The module holds no logic of its
' own, so the meaning of each field comes from the code that sets and reads it.
Option Explicit On
Option Strict On
Imports System.Runtime.InteropServices
Module ModulAPIPublic
    Public PDFBit As String
    Public LangPrograma As String
    Public NamePrograma As String
    Public SaitPrograma As String
    Public EmailPrograma As String
    Public VersionPrograma As String
    Public NamePapkaINISaveOpen As String
    ''' <summary>
    ''' Both objects are created once, when the module is first used, and are shared by all callers.
    ''' </summary>
    Public DLLNews As New kdmnews.GetNews
    Public DLLUpdate As New kdmupdate.GetUpdate
    Public PutFileVersionSite As String
    Public ActivLang As String = ""
    Public RazdelitelTochZapiat As Boolean = False
    Public PDFRGBTextColor As FormatColor
    Public PDFPodlojkaRGBColor As FormatColor
    Public PDFRamkaRGBColor As FormatColor
    Public NomerVersionPrograma As String
    Public ZapuskProgrammi As Boolean = False
    Public ExitProgram As Boolean = False
    Public Prervat As Boolean
    Public Polovinaklych As String = ""
    Public Polovinaklychvtoroi As String = ""
    Public PolnVer As Boolean = True
    ''' <summary>
    ''' Three Double channels per colour; nothing here enforces a range on them.
    ''' </summary>
    Public Structure FormatColor
        Dim Red As Double
        Dim Green As Double
        Dim Blue As Double
    End Structure
    ''' <summary>
    ''' Window handles are passed as 32-bit Integers.
    ''' </summary>
    Public Declare Function SetWindowPos Lib "user32" (ByVal hwnd As Integer, ByVal hWndInsertAfter As Integer, ByVal x As Integer, ByVal y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) As Integer
    ''' <summary>
    ''' Compares strings with digit runs taken as numbers, so "file2" sorts before "file10". It
    ''' returns a negative, zero or positive value, and Unicode marshalling matches the W entry
    ''' point.
    ''' </summary>
    Public Declare Unicode Function StrCmpLogicalW Lib "shlwapi.dll" (ByVal s1 As String, ByVal s2 As String) As Integer
    ''' <summary>
    ''' The alias targets the ANSI entry point, which matches the default Ansi string marshalling of
    ''' Declare.
    ''' </summary>
    Public Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" _
        (ByVal hwnd As Integer, ByVal lpOperation As String, ByVal _
        lpFile As String, ByVal lpParameters As String, ByVal _
        lpDirectory As String, ByVal nShowCmd As Integer) As Integer
    ''' <summary>
    ''' Win32 show-command value passed as nShowCmd to ShellExecute.
    ''' </summary>
    Public Const SW_SHOW As Integer = 5
    ''' <summary>
    ''' Blocks the calling thread for the given number of milliseconds.
    ''' </summary>
    Public Declare Sub Sleep Lib "kernel32" (ByVal dwMilliseconds As Integer)

    Public Declare Function SetParent Lib "user32" _
    (ByVal hWndChild As Integer, ByVal hWndNewParent As Integer) As Integer

End Module
