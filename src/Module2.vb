' Gathers the shared parts of the program: INI read and write helpers over the kernel32 profile
' functions, winmm sound and MCI declarations, and public fields that Form1's handlers use for
' turn, timer and mode state. The game's forms are created once here as module-level instances.
' Every ShowDialog call therefore reuses the same object and keeps its control values between
' openings. lireINI and ecrireINI both work on the single file named by fichier.
Imports System.Text
Imports AxTransPicture
Imports System.IO

Module Module2

    Private Declare Function GetPrivateProfileString _
    Lib "kernel32" _
    Alias "GetPrivateProfileStringA" _
     (
    ByVal lpApplicationName As String, _
    ByVal lpKeyName As String, _
    ByVal lpDefault As String, _
    ByVal lpReturnedString As StringBuilder, _
    ByVal nSize As Integer, _
    ByVal lpFileName As String _
     ) As Integer


    Private Declare Function WritePrivateProfileString _
    Lib "kernel32" _
    Alias "WritePrivateProfileStringA" _
    ( _
    ByVal lpApplicationName As String, _
    ByVal lpKeyName As String, _
    ByVal lpString As String, _
    ByVal lpFileName As String _
    ) As Integer

    ''' <summary>
    ''' ChangeExtension swaps only the extension, so jeu.exe becomes jeu.configbigboule.ini in the
    ''' same folder as the executable.
    ''' </summary>
    Private fichier As String = Path.ChangeExtension _
    (Application.ExecutablePath, "configbigboule.ini")


    'Effectue une lecture dans le fichier INI

    Function lireINI(ByVal Entete As String, ByVal Variable As String) As String

        ' valeur is the default for a missing key and what the Catch branch returns. It starts
        ' empty: Mono's marshalling throws on a Nothing string.
        Dim valeur As String = ""

        Try

            ' The buffer capacity equals the nSize passed below, so a longer value is cut to fit
            ' rather than overrunning it, and a missing key yields the empty default.
            Dim MaString As _
            New System.Text.StringBuilder(32768)

            'Lecture
            GetPrivateProfileString _
            (Entete, Variable, valeur, MaString, _
            32768, _
            fichier)

            ' The character count returned by the call is ignored; the buffer alone carries the
            ' result.
            Return MaString.ToString

        Catch
            Return valeur

        End Try

    End Function

    'Effectue une ecriture dans le fichier INI

    Function ecrireINI(ByVal entete As String, ByVal variable As String, ByVal valeur As String)


        'Ecriture
        WritePrivateProfileString _
        (entete, variable, valeur, fichier)

    End Function
    Public mousegauche As Integer
    Public mousedroite As Integer
    Public simulemouse As Integer
    ' Déclarations des mémoires servant à sauvegarder les mouvements effectues

    Public myvalue As Integer
    Public myvalue2 As Integer
    Public myvalue3 As Integer
    Public myvalue4 As Integer
    Public myvalue5 As Integer
    Public myvalue6 As Integer
    Public myvalue7 As Integer
    Public myvalue8 As Integer
    Public myvalue9 As Integer
    Public myvalue10 As Integer
    Public myvalue11 As Integer
    Public myvalue12 As Integer
    Public myvalue13 As Integer
    Public myvalue14 As Integer
    Public Nombremyvalue As Integer
    Public Sub JouerUnWav(ByVal Fichier As String)
        ' The path is wrapped in double quotes so a file name containing spaces stays a single MCI
        ' argument.
        Dim Commande As String = "play """ & Fichier & """"
        mciExecute(Commande)
    End Sub

    ''' <summary>
    ''' ANSI entry point for module code; SoundClass in Form1 declares its own Auto version, and its
    ''' calls use that one instead.
    ''' </summary>
    Public Declare Function PlaySound Lib "winmm.dll" Alias "PlaySoundA" (ByVal lpszName As String, ByVal hModule As Int32, ByVal dwFlags As Int32) As Int32
    Public Const SND_FILENAME = &H20000 '  name is a file name
    Public Const SND_ASYNC = &H1        '  play asynchronously
    ''' <summary>
    ''' Needed with SND_ASYNC; the sound repeats until another PlaySound call stops it.
    ''' </summary>
    Public Const SND_LOOP = &H8
    Public Const SND_PURGE = &H40       '  purge non-static sounds for threa
    Public Declare Function mciExecute Lib "winmm.dll" (ByVal lpstrCommand As String) As Integer
    Public Declare Function mciSendString Lib "winmm.dll" _
    Alias "mciSendStringA" _
         (ByVal lpstrCommand As String, _
          ByVal lpstrReturnString As String, _
          ByVal uReturnLength As Integer, _
          ByVal hwndCallback As IntPtr) As Integer
    Public Declare Function sndPlaySound Lib "winmm.dll" Alias "sndPlaySoundA" _
        (ByVal lpszSoundName As String, ByVal uFlags As Integer) As Integer
    Public tour As Integer
    Public passe As Integer
    Public passetour As Integer
    Public debut As Integer
    Public compte As Integer
    Public l As Integer
    Public m As Integer
    Public n As Integer
    Public o As Integer
    Public p As Integer
    Public occupe As Integer
    Public modes As String
    Public niveaux As String
    Public temps As String

    Public suite As Integer
    Public suitedeplace As Integer
    Public valtimer1 As Integer
    Public min As Integer
    Public sec As Integer
    Public heure As Integer
    Public timerheure As Integer
    Public timerminute As Integer

    ''' <summary>
    ''' Each window is built once when the module first loads and then reused, so closing a dialog
    ''' hides it without losing its contents.
    ''' </summary>
    Public fenetrefinpartie As finpartie = New finpartie()
    Public fenetretemps As timer = New timer()
    Public fenetrejeu As Form1 = New Form1()
    Public fenetreaide As aide = New aide()
    Public fenetreregle As aidetout = New aidetout()

    Public lachersimule As New __TransPictureCtl_MouseUpEvent(0, 0, 0, 0)

    Public lachersimule2 As New __TransPictureCtl_MouseUpEvent(0, 0, 0, 0)
    Public ctrl As Control
    Public ctrl2 As Control
    Public ctrl3 As Control
    Public ctrl4 As Control
    Public ctrl5 As Control
    Public ctrl6 As Control

    Public concat As String
    Public concat2 As String
    Public concat3 As String
    Public concat4 As String
    Public concat5 As String
    Public concat6 As String
End Module
