Imports System.IO
Imports System.Security.Cryptography
Imports System.Drawing.Color
Imports System.Security
Imports System.Runtime
Imports System.Runtime.InteropServices

Module DIRTmodule

    Public Const stringconstALRORIOProductName As String = "DIRT"

    '------------------------ Verification code ------------------------
    Public Const int32RegistrationKeyLength As Int32 = 16   ' Number of characters in registration key
    ''' <summary>
    ''' The check must match this exact length, so changing the key layout means changing this
    ''' constant too.
    ''' </summary>
    Public Const int32TrialKeyLength As Int32 = 37          ' Number of characters in Trial key (MAC + registration key)
    ''' <summary>
    ''' Base symbols for hexadecimal numbers: 0123456789ABCDEF
    ''' Used to convert 16 hex digits to human readable characters
    ''' 0-9 + A-F
    ''' </summary>
    ''' <remarks></remarks>
    Public Const stringBaseHex As String = "0123456789ABCDEF"
    ''' <summary>
    ''' Convert numbers using 16 character base GB
    ''' Used to convert MAC address into 12 characters
    ''' </summary>
    ''' <remarks></remarks>
    Public Const stringBaseGB As String = "$HJKLMNPRT?VWXYZ"
    ''' <summary>
    ''' Holds stringBaseHex followed by stringBaseGB, so each symbol has an index from 0 to 31. A GB
    ''' symbol's index minus 16 is its hex value; for example "$" is 16, which maps to 0.
    ''' </summary>
    Public Const stringBase32GB As String = "0123456789ABCDEF$HJKLMNPRT?VWXYZ"
    Public Const stringOnlyLetterL As String = "L"

    ' Sound flags
    Public Const SND_SYNC As Long = 0
    ''' <summary>
    ''' These match the Windows PlaySound flag bits and are combined with Or.
    ''' </summary>
    Public Const SND_ASYNC As Long = 1
    Public Const SND_NODEFAULT As Long = 2
    Public Const SND_LOOP As Long = 8
    Public Const SND_NOSTOP As Long = 16
    Public Const SND_NOWAIT As Long = 8192
    Public Const SND_ALIAS As Long = 65536


    ''' <summary>
    ''' In VB the number is the upper bound: this array has 12 elements (0 to 11), and longTics has
    ''' 11.
    ''' </summary>
    Public longWtime(11) As Long
    Public longTics(10) As Long

    Public stringWholePage As String = ""
    Public stringLicensee As String = ""

    Public booleanLicensed As Boolean = False       ' True = this machine is registered.

    '------------------------ Verification code END ------------------------------

    ' Variables for updating the program by checking the vendor web site for new releases.
    Public booleanDIRTHandleCreated As Boolean = False
    Public stringDIRTwebPageURL As String = "HTTP://vendor.example/Products/DIRT/dirt.html"
    Public stringDIRTversionInfoURL As String = "HTTP://vendor.example/dirtversioninfo.txt"
    Public stringDIRTsetupURL As String = "HTTP://vendor.example/downloads_02/dirtsetup.exe"
    Public stringDIRTcurrentVersion As String = My.Application.Info.Version.ToString

    Public strtest As String = ""

    ''' <summary>
    ''' Returns 32 lowercase hex characters, two per hash byte; a byte of 10 becomes "0a".
    ''' Encoding.Default is the machine's ANSI code page, so input with non-ASCII characters can
    ''' hash differently on machines with different code pages.
    ''' </summary>
    Public Function funcGetMd5Hash(ByVal input As String) As String
        ' MD5 code

        ' Convert string to bytes.
        Dim bytesequence() As Byte
        Dim md5Provider As MD5 = MD5.Create()

        ' Convert the plain text to a byte sequence
        bytesequence = md5Provider.ComputeHash(Text.Encoding.Default.GetBytes(input))

        Dim sb As New System.Text.StringBuilder()
        Dim i As Integer

        For i = 0 To bytesequence.Length - 1
            sb.Append(bytesequence(i).ToString("x2"))
        Next

        ' Return the hex value that represents the hash
        Return sb.ToString()

    End Function

    ''' <summary>
    '''  Add a custom font embedded within the program resources.
    ''' </summary>
    ''' <param name="fontName">Is the name of the font file <fontname>.ttf</param>
    ''' <returns></returns>
    Public Function GetFont(ByVal fontName As String) As FontFamily
        Dim fonts As New System.Drawing.Text.PrivateFontCollection
        Dim currentAssembly As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
        Dim assemblyName As String = currentAssembly.GetName().Name
        ' The resource name is the assembly name, a dot, then fontName, e.g. "DIRT.x.ttf". An
        ' unmatched name returns Nothing and the next line throws.
        Dim fontStream As Stream = currentAssembly.GetManifestResourceStream(assemblyName & "." & fontName)
        Dim fontData(CInt(fontStream.Length) - 1) As Byte

        fontStream.Read(fontData, 0, CInt(fontStream.Length))

        Dim fontPtr As IntPtr = Marshal.AllocHGlobal(Marshal.SizeOf(GetType(Byte)) * fontData.Length)
        Marshal.Copy(fontData, 0, fontPtr, fontData.Length)

        fonts.AddMemoryFont(fontPtr, fontData.Length)

        Dim numFonts As Integer = 1

        ' pass the font to the system
        AddFontMemResourceEx(fontPtr, fontData.Length, 0, numFonts)

        ' fontPtr is not freed: the collection reads the font from it for as long as the
        ' returned family is used.

        Return fonts.Families(0)

    End Function

    ''' <summary>
    ''' Types lineText one character every 25 ms, so a 40-character line takes at least one second.
    ''' DoEvents runs other UI events in the middle of the loop. An empty string appends nothing,
    ''' not even a newline.
    ''' </summary>
    Public Sub subDisplayLineSlowly(ByVal lineText As String, ByVal align As String, ByVal fontsize As Integer)
        Dim intC As Integer

        DIRTquickStart.richtextboxDisplayQSH.Refresh()
        If lineText <> "" Then
            ' Only the exact lowercase values "center" and "left" change alignment; any other
            ' value keeps the current alignment.
            Select Case align
                Case "center"
                    DIRTquickStart.richtextboxDisplayQSH.SelectionAlignment = HorizontalAlignment.Center
                Case "left"
                    DIRTquickStart.richtextboxDisplayQSH.SelectionAlignment = HorizontalAlignment.Left
            End Select

            For intC = 0 To lineText.Length - 1 Step 1
                ' This is set before every append so each new character takes the bold Courier New
                ' font.
                DIRTquickStart.richtextboxDisplayQSH.SelectionFont = New Font("Courier New", fontsize, FontStyle.Bold)
                DIRTquickStart.richtextboxDisplayQSH.AppendText(lineText.Substring(intC, 1))
                DIRTquickStart.richtextboxDisplayQSH.Refresh()
                Threading.Thread.Sleep(25)
                System.Windows.Forms.Application.DoEvents()
            Next

            DIRTquickStart.richtextboxDisplayQSH.SelectionStart = DIRTquickStart.richtextboxDisplayQSH.Text.Length
            DIRTquickStart.richtextboxDisplayQSH.AppendText(Environment.NewLine)
        End If

    End Sub

    ''' <summary>
    '''  Create a font from the bytes of a font file.
    ''' </summary>
    Public Function FontFromByteArray(ByVal fontData() As Byte, Optional ByVal sizeInPoints As Single = 12.0F, Optional ByVal style As FontStyle = FontStyle.Regular) As Font
        Dim fontPtr As IntPtr
        Dim resultFont As Font
        Try
            Dim numFonts As UInteger = 1
            ' Registers the font with GDI for this process, in addition to adding it to the
            ' private collection below.
            AddFontMemResourceEx(fontData, fontData.Length, IntPtr.Zero, numFonts)
            fontPtr = Marshal.AllocCoTaskMem(fontData.Length)
            Marshal.Copy(fontData, 0, fontPtr, fontData.Length)
            Using fonts As New System.Drawing.Text.PrivateFontCollection
                fonts.AddMemoryFont(fontPtr, fontData.Length)
                ' Each call uses a new collection holding only this data, so Last() is this font's
                ' family. The Font is made from the family's name, which AddFontMemResourceEx
                ' registered above, so it outlives this collection.
                resultFont = New Font(fonts.Families.Last().Name, sizeInPoints, style, GraphicsUnit.Point)
            End Using
        Finally
            ' fontPtr starts as IntPtr.Zero, so this frees memory only when the allocation
            ' succeeded.
            If fontPtr <> IntPtr.Zero Then Marshal.FreeCoTaskMem(fontPtr)
        End Try
        Return resultFont
    End Function

    ''' <summary>
    ''' GetFont calls this overload, which takes a pointer and Integer counts. FontFromByteArray
    ''' passes a byte array with IntPtr and UInteger, so it resolves to the DllImport below.
    ''' </summary>
    Private Declare Auto Function AddFontMemResourceEx Lib "Gdi32.dll" (ByVal pbFont As IntPtr, ByVal cbFont As Integer,
                                                               ByVal pdv As Integer,
                                                               ByRef pcFonts As Integer) As IntPtr

    <DllImport("gdi32.dll", EntryPoint:="AddFontMemResourceEx", ExactSpelling:=True)>
    Private Function AddFontMemResourceEx(ByVal FontData() As Byte, ByVal lengthFontData As Integer, ByVal MustBeZero As IntPtr, ByRef numFontsAdded As System.UInt32) As IntPtr
    End Function

    Public arrayAVG(3, 3) As Decimal
    ''' <summary>
    ''' This is 100 rows by 14 columns of saved averages; arrayAVGdata is 41 by 7.
    ''' </summary>
    Public arrayAVGsave(99, 13) As String
    Public arrayAVGdata(40, 6) As String
    Public int32NumOfSavedLines As Int32


    Public progressbarDIRT_30MPHmax As Int32 = 1
    Public Int32AveragingCounter As Int32 = 0
    Public stringMachineName As String
    Public stringPrintHeader As String
    Public stringCurrentMonth3chars As String
    Public stringCurrentYear As String

    'How many records to display

    Public int32MaxRecords As Int32 = 500
    ''' <summary>
    ''' int32MaxRecords starts at the registered limit of 500; an unregistered copy allows 5.
    ''' </summary>
    Public int32constMaxRecordsRegistered As Int32 = 500
    Public int32constMaxRecordsUnRegistered As Int32 = 5


    Public Const int32MaxLinesPerPage As Int32 = 20

    Public booleanSounds As Boolean = True   ' Initially sounds on.

    Public int32CurrentMode As Int32 = 0
    Public stringCurrentMode As String = ""

    Public booleanRedLightOn As Boolean = False    ' false when initially showing red light
    ' Note this variable determines the behavior of the red light timer routine.  If initialized as
    ' true, the first event triggered by the timer will shut the red light off and start the clock 
    ' running.  If initialized to false, the first event trigger by the timer will turn the red light
    ' on.

    Public colorGreenOn As Color = LawnGreen
    Public colorGreenOff As Color = DarkGreen
    Public colorRedOn As Color = Red
    Public colorRedOff As Color = Sienna
    Public colorYellowOn As Color = Yellow
    Public colorYellowOff As Color = Sienna
    Public colorLightGray As Color = LightGray
    Public colorWhite As Color = White


    Public decimalPerceptionTime As Decimal = 0.0
    Public decimalTotalTime As Decimal = 0.0
    Public decimalReactionTime As Decimal = 0.0
    Public decimalAVGcounter As Decimal = 0.0

    Public booleanStopWatchRunning As Boolean = False

    ' Key currently pressed
    Public booleanSkeyDown As Boolean = False
    Public int32RandomDelay As Int32 = 0     ' Random amount of time until light comes on
    Public int32tt As Int32 = 0
    Public booleanYellowLightOn As Boolean = True       ' Default

    Public booleanOnce As Boolean = True
    Public booleanMetric As Boolean = False     ' Show imperial or metric
    Public booleanSaveNotify As Boolean = True
    Public booleanCrash As Boolean = False
    Public booleanAverageReady As Boolean = False
    Public booleanIsSpace As Boolean = False
    Public booleanGridHighlighting As Boolean = False

    ' Trial DIRT components
    Public Const int32constModeReactionTime As Int32 = 1
    Public Const int32constModePerceptionTimeOnly As Int32 = 2
    Public Const int32constModeAudio As Int32 = 3
    Public booleanPerceptionTimerOnly As Boolean = False
    Public booleanModeChanged As Boolean = True

    ' Green light coordinates
    Public Const int32greenLightX As Int32 = 132
    Public Const int32greenLightY As Int32 = 218
    Public Const int32greenLightH As Int32 = 64
    Public Const int32greenLightW As Int32 = 64

    ' Top red light coordinates
    Public Const int32redLightX As Int32 = 132
    Public Const int32redLightY As Int32 = 38
    Public Const int32redLightH As Int32 = 64
    Public Const int32redLightW As Int32 = 64

    ' Yellow middle light coordinates
    Public Const int32yellowLightX As Int32 = 132
    Public Const int32yellowLightY As Int32 = 127
    Public Const int32yellowLightH As Int32 = 64
    Public Const int32yellowLightW As Int32 = 64


    Public int32arrayRowCounter As Int32 = 0

End Module
