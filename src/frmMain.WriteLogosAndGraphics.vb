' Writes the logo and graphics part of a printer command script to an open StreamWriter, section
' by section: top logo, bottom logos, conditional graphics, watermark and margin message, then a
' store-configuration command. Each image section either checks that its file exists and emits
' download and enable lines, or emits a disable line. A ten-slot flag array records which bottom
' logos are selected, and the same flags later drive both the download and the define loops so the
' two stay in the same slot order. Whether bottom logos or conditional graphics exist decides the
' configure/disable branch and whether a blank bottom logo is added for the watermark or margin
' message. A missing file jumps to one handler that shows a message and returns False.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.IO
Imports System.Windows.Forms
Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Returns True once every section is written. On failure it returns False, but lines written
    ''' before the failure stay in f, so the caller must treat the script as incomplete.
    ''' </summary>
    Private Function WriteLogosAndGraphics(ByRef f As StreamWriter) As Boolean
        Dim logosDefined As Boolean
        ' Counts the selected bottom logos, which sets the start value for the define command
        ' below.
        Dim nextGraphicsLine As Short
        Dim strStartLogos As String
        Dim endGraphics As Short
        Dim fi As System.IO.FileInfo
        Dim noErr As Boolean
        Dim doit As Boolean()
        Dim logo As Short

        Dim graphicsGo As Short

        Dim ErrText As String
        noErr = True


        ' Any runtime error in the body, not only a missing file, goes to CancelThis and makes the
        ' function return False.
        On Error GoTo CancelThis

        f.WriteLine("[MESSAGE] Writing Legacy Colorization...")

        '*** write the logos

        '*** write the top logo

        If tbTLFile.Text <> "" Then 'Make sure the file exists before you try to read it
            fi = New System.IO.FileInfo(tbTLFile.Text)
            If Not fi.Exists Then
                ErrText = "The top logo file " + tbTLFile.Text + " does not exist."
                GoTo CancelThis
            End If

            f.WriteLine("' Download top logo")
            'set the top logo print speed
            If topLogoRecord.printSpeed Then
                ' Print speed is sent low byte first, then high byte. For example, a speed of 300
                ' gives 300 Mod 256 = 44 and 300 \ 256 = 1. Under Option Strict Off a speed of
                ' zero counts as False, so no speed command is written.
                f.WriteLine("[HEX] " & Hex2(&H1D) & " " & Hex2(&HA0) & " " & Hex2(topLogoRecord.printSpeed Mod 256) & " " & Hex2(topLogoRecord.printSpeed \ 256))
            End If
            f.WriteLine("[MESSAGE] ...Top Logo")
            f.WriteLine("[LOGO] " & Hex2(&HF0) & " " & tbTLFile.Text)
            f.WriteLine("[DELAY] 50")
            f.WriteLine("[EXPECT] " & Hex2(&H0))
            f.WriteLine("[STATUS] ON " & Hex2(&H1D) & " " & Hex2(&H72) & " " & Hex2(&H4))
            f.WriteLine("' Enable top logo")
            ' The first parameter is offset by 100, so an s value of 5 is sent as 105.
            f.WriteLine("[HEX] " & Hex2(&H1F) & " " & Hex2(&H3) & " " & Hex2(&H16) & " " & Hex2(1) & " " & Hex2(topLogoRecord.s + 100) & " " & Hex2(topLogoRecord.p))
        Else 'no top logo

            'on the L1 logic board, legacy commands must be issued before autorun or configuration commands in order to make them effective
            If bytLegacyOptionsLB And &H90 Then 'bit 7 is top logo, bit 4 is watermark 
                ' And &H90 is nonzero when either bit 7 or bit 4 is set, so a watermark option
                ' alone also takes this enabling branch even without a top logo file.
                f.WriteLine("")
                f.WriteLine("'Def: 02 Enable Legacy Feature")
                f.WriteLine("' Enable Top Logo")
                f.WriteLine("[MESSAGE] Enabling Top Logo...")
                f.WriteLine("[HEX] 1F 03 16 04 80 10")
            Else
                f.WriteLine("' Disable top logo")
                f.WriteLine("[HEX] " & Hex2(&H1F) & " " & Hex2(&H3) & " " & Hex2(&H16) & " " & Hex2(1) & " " & Hex2(0) & " " & Hex2(0))
            End If
        End If
        'don't see a way around this delay or fixing the buffer mechanism
        f.WriteLine("[DELAY] 20")

        'look for a bottom logo ex. memo and set the logical logo number
        '*** write the bottom logo


        ReDim doit(9)

        ' Each flag marks one bottom logo slot from 0 to 9 that was selected and whose file
        ' exists.
        doit(0) = False
        doit(1) = False
        doit(2) = False
        doit(3) = False
        doit(4) = False
        doit(5) = False
        doit(6) = False
        doit(7) = False
        doit(8) = False
        doit(9) = False
        logosDefined = False
        nextGraphicsLine = 0
        ' doit only has indexes 0 to 9, so a selected entry in bottomLogoSelected above index 9
        ' raises an error that lands in CancelThis.
        For logo = 0 To UBound(bottomLogoSelected)
            If bottomLogoSelected(logo) Then
                fi = New System.IO.FileInfo(bottomLogoFilename(logo))
                ' The first missing file stops the whole function. Header lines already written
                ' stay in the output.
                If Not fi.Exists Then
                    ErrText = "The bottom logo file " + bottomLogoFilename(logo) + " does not exist."
                    GoTo CancelThis
                End If
                logosDefined = True
                doit(logo) = True
                nextGraphicsLine = nextGraphicsLine + 1
            End If
        Next logo

        'set up the print speed if necessary
        If logosDefined Then
            ' These lines are written only when at least one bottom logo was selected.
            f.WriteLine("' Bottom Logos")
            f.WriteLine("[UTILITY] STAT CLEAR")
            f.WriteLine("RESP(CLEAR)")
            f.WriteLine("SETU(RHEX)")
            f.WriteLine("[HEX] 1D 22 31")

            If bottomLogoRecord.printSpeed Then
                f.WriteLine("[HEX] " & Hex2(&H1D) & " " & Hex2(&HA0) & " " & Hex2(bottomLogoRecord.printSpeed Mod 256) & " " & Hex2(bottomLogoRecord.printSpeed \ 256))
            End If

            'write the code to download the bottom logos
            f.WriteLine("[MESSAGE] Downloading Logo files")
            logo = 0
            Do While logo <= 9
                If doit(logo) Then
                    ' The logo number is not passed through Hex2. Arithmetic binds tighter than &,
                    ' so slot 3 writes the decimal text "83" followed by the file path.
                    f.WriteLine("[LOGO] " & 10 * 8 + logo & " " & bottomLogoFilename(logo))
                    f.WriteLine("[DELAY] 5")
                End If
                logo = logo + 1
            Loop

        End If
        'this define shows up in conditional graphics code as well
        If financial_version = True Then
            ' condGraphicsExist is not declared in this function. It is set here and read by the
            ' configure, disable and blank-logo branches further down.
            condGraphicsExist = checkForFCGSelected()


            If condGraphicsExist = True Then
                graphicsGo = WriteFinancialConditionalGraphics(f)
            End If
        Else
            condGraphicsExist = checkForRGCSelected()

            If condGraphicsExist = True Then
                graphicsGo = WriteRetailConditionalGraphics(f)
            End If
        End If

        'if no errors have occured so far, the file is open so finish writing the file.

        If logosDefined Then

            ' Each selected logo accounts for four units. For example, three logos give 12, which
            ' Hex2 formats as the start value in the 1F 03 16 34 command.
            endGraphics = nextGraphicsLine * 4

            strStartLogos = Hex2(endGraphics).ToString

            f.WriteLine("")
            f.WriteLine("[WAIT] RCVT(01) 1D 72 04")
            f.WriteLine("[MESSAGE] Script Complete")
            f.WriteLine("")
            f.WriteLine("' Define bottom logos")
            f.WriteLine("[UTILITY] STAT CLEAR")
            f.WriteLine("RESP CLEAR")
            f.WriteLine("[MESSAGE] Defining bottom logos")
            f.WriteLine("[HEX] 1F 03 16 34 " & strStartLogos & " 00")
            logo = 0
            Do While logo <= 9
                ' For each selected slot this writes four HEX lines. The first is the decimal text
                ' 80 + slot, matching the number used in the download loop.
                If doit(logo) Then
                    f.WriteLine("[HEX] " & 80 + logo)
                    f.WriteLine("[HEX] 00")
                    f.WriteLine("[HEX] 01")
                    f.WriteLine("[HEX] 0B")
                End If
                logo = logo + 1
            Loop
        End If

        ' f.Write builds a single command line: the fixed bytes, the bottom logo s and p values,
        ' and a closing 30 written by WriteLine.
        If logosDefined Or condGraphicsExist Then
            'configure logos
            f.WriteLine("' Configure bottom logos'")
            f.WriteLine("[MESSAGE] Configuring Bottom Logos")
            f.Write("[HEX] 1F 03 16 37")
            f.Write(" 10")
            f.Write(" 10")
            'the printer determines locations of the conditional graphics and the bottom logo automatically.

            f.Write(" " & Hex2(bottomLogoRecord.s))
            f.Write(" " & Hex2(bottomLogoRecord.p))
            f.WriteLine(" 30")
            f.WriteLine("[DELAY] 5")
            f.WriteLine(" ")


            f.WriteLine("' bottom logo print speed")
            If bottomLogoRecord.printSpeed Then
                f.WriteLine("[HEX] " & Hex2(&H1D) & " " & Hex2(&HA0) & " " & Hex2(bottomLogoRecord.printSpeed Mod 256) & " " & Hex2(bottomLogoRecord.printSpeed \ 256))
            End If


        End If

        'no bottom conditional or bottom logos
        If logosDefined = False And condGraphicsExist = False Then
            ' This condition is the exact complement of the one above, so every run writes either
            ' the configure block or this disable command.
            f.WriteLine("' Disable bottom logo and conditional graphics")
            f.WriteLine("[HEX] " & Hex2(&H1F) & " " & Hex2(&H3) & " " & Hex2(&H16) & " " & Hex2(&H4) & " " & Hex2(0) & " " & Hex2(0))
        End If

        ' The same fixed delay follows the top logo section before the next group of commands.
        f.WriteLine("[DELAY] 20")

        '*** write the watermark logo
        If tbWMFile.Text <> "" Then  'Make sure the file exists before you try to read it
            fi = New System.IO.FileInfo(tbWMFile.Text)
            If Not fi.Exists Then
                ErrText = "The watermark file " + tbWMFile.Text + " does not exist."
                GoTo CancelThis
            End If
            f.WriteLine("' Download watermark logo")
            f.WriteLine("[MESSAGE] ...Watermark Logo")
            ' F4 identifies the watermark slot. The same value reappears as the target of the
            ' shading command below.
            f.WriteLine("[LOGO] " & Hex2(&HF4) & " " & tbWMFile.Text)
            f.WriteLine("[DELAY] 50")
            f.WriteLine("[EXPECT] " & Hex2(0))
            f.WriteLine("[STATUS] ON " & Hex2(&H1D) & " " & Hex2(&H72) & " " & Hex2(&H4))
            'watermark shading command 1D 8B F4 n F1
            f.WriteLine("' Watermark shading command 1D 8B F4 n F1")
            ' The shading value comes straight from the trackbar position and is formatted with
            ' Hex2. It is preceded by the bytes 1B 61 01.
            f.WriteLine("[HEX] " & Hex2(&H1B) & " " & Hex2(&H61) & " " & Hex2(&H1) & " " & Hex2(&H1D) & " " & Hex2(&H8B) & " " & Hex2(&HF4) & " " & Hex2(trackbarWMShadeVal.Value) & " " & Hex2(&HF1))
            f.WriteLine("[DELAY] 50")
            f.WriteLine("[EXPECT] " & Hex2(0))
            f.WriteLine("[STATUS] ON " & Hex2(&H1D) & " " & Hex2(&H72) & " " & Hex2(&H4))
            f.WriteLine("' Enable watermark")
            f.WriteLine("[HEX] " & Hex2(&H1F) & " " & Hex2(&H3) & " " & Hex2(&H16) & " " & Hex2(&H2) & " " & Hex2(watermarkLogoRecord.s) & " " & Hex2(watermarkLogoRecord.r))
            f.WriteLine("[DELAY] 20")
            ' firmware requires that a bottom logo be defined when the watermark is enabled
            If logosDefined = False And condGraphicsExist = False Then
                ' Without bottom logos or conditional graphics, a one-slot blank logo is defined
                ' and enabled here. The margin message section repeats the same block, so using
                ' both features writes it twice.
                f.WriteLine("' Define a blank bottom logo")
                f.WriteLine("[HEX] " & Hex2(&H1D) & " " & Hex2(&H23) & " " & Hex2(&H80))
                f.WriteLine("[HEX] " & Hex2(&H1D) & " " & Hex2(&H84) & " " & Hex2(&H1) & " " & Hex2(&H1) & " " & Hex2(1) & " " & Hex2(0) & " " & Hex2(0) & " " & Hex2(0) & " " & Hex2(0) & " " & Hex2(0) & " " & Hex2(0) & " " & Hex2(0) & " " & Hex2(0))

                f.WriteLine("[DELAY] 50")
                f.WriteLine("[EXPECT] " & Hex2(0))
                f.WriteLine("[STATUS] ON " & Hex2(&H1D) & " " & Hex2(&H72) & " " & Hex2(&H4))

                f.WriteLine("' Enable blank bottom logo")
                ' Enables the blank bottom logo with fixed parameters 1 and 160 instead of values
                ' taken from bottomLogoRecord.
                f.WriteLine("[HEX] " & Hex2(&H1F) & " " & Hex2(&H3) & " " & Hex2(&H16) & " " & Hex2(4) & " " & Hex2(1) & " " & Hex2(160))
                f.WriteLine("[DELAY] 20")
            End If

        Else
            f.WriteLine("' Disable watermark logo")
            ' The disable command zeroes both watermark parameters, mirroring the two values sent
            ' by the enable command.
            f.WriteLine("[HEX] " & Hex2(&H1F) & " " & Hex2(&H3) & " " & Hex2(&H16) & " " & Hex2(&H2) & " " & Hex2(0) & " " & Hex2(0))
            f.WriteLine("[DELAY] 20")
        End If


        '*** write the ribbon logo
        If tbRLFile.Text <> "" Then  'Make sure the file exists before you try to read it
            fi = New System.IO.FileInfo(tbRLFile.Text)
            If Not fi.Exists Then
                ErrText = "The margin message file " + tbRLFile.Text + " does not exist."
                GoTo CancelThis
            End If
            f.WriteLine("' Download margin message")
            f.WriteLine("[MESSAGE] ...Margin Message")
            f.WriteLine("[LOGO] " & Hex2(&HF2) & " " & tbRLFile.Text)
            f.WriteLine("[DELAY] 50")
            f.WriteLine("[EXPECT] " & Hex2(0))
            f.WriteLine("[STATUS] ON " & Hex2(&H1D) & " " & Hex2(&H72) & " " & Hex2(&H4))
            f.WriteLine("' Enable margin message")
            ' The margin message takes three parameters (s, r, t), one more than the watermark
            ' enable command.
            f.WriteLine("[HEX] " & Hex2(&H1F) & " " & Hex2(&H3) & " " & Hex2(&H16) & " " & Hex2(&H3) & " " & Hex2(ribbonLogoRecord.s) & " " & Hex2(ribbonLogoRecord.r) & " " & Hex2(ribbonLogoRecord.t))
            f.WriteLine("[DELAY] 20")
            ' firmware requires that a bottom logo be defined when the Margin Message is enabled
            If logosDefined = False And condGraphicsExist = False Then
                f.WriteLine("' Define a blank bottom logo")
                f.WriteLine("[HEX] " & Hex2(&H1D) & " " & Hex2(&H23) & " " & Hex2(&H80))

                f.WriteLine("[HEX] " & Hex2(&H1D) & " " & Hex2(&H84) & " " & Hex2(&H1) & " " & Hex2(&H1) & " " & Hex2(&H1) & " " & Hex2(0) & " " & Hex2(0) & " " & Hex2(0) & " " & Hex2(0) & " " & Hex2(0) & " " & Hex2(0) & " " & Hex2(0) & " " & Hex2(0))
                f.WriteLine("[DELAY] 50")
                f.WriteLine("[EXPECT] " & Hex2(0))
                f.WriteLine("[STATUS] ON " & Hex2(&H1D) & " " & Hex2(&H72) & " " & Hex2(&H4))

                f.WriteLine("' Enable blank bottom logo")
                ' Uses the same fixed enable parameters as the blank logo written in the watermark
                ' section.
                f.WriteLine("[HEX] " & Hex2(&H1F) & " " & Hex2(&H3) & " " & Hex2(&H16) & " " & Hex2(4) & " " & Hex2(1) & " " & Hex2(160))
                f.WriteLine("[DELAY] 20")
            End If
        Else
            f.WriteLine("' Disable margin message")
            ' Three zero parameters match the three values in the margin message enable command.
            f.WriteLine("[HEX] " & Hex2(&H1F) & " " & Hex2(&H3) & " " & Hex2(&H16) & " " & Hex2(&H3) & " " & Hex2(0) & " " & Hex2(0) & " " & Hex2(0))
            f.WriteLine("[DELAY] 20")
        End If

        f.WriteLine("' StoreConfiguration")
        ' Written after every section, including disable commands, so the store command always
        ' comes last in this part of the script.
        f.WriteLine("[HEX] 1F 03 16 39")
        f.WriteLine("[DELAY] 5")
        f.WriteLine("")
        ' noErr is still True on this path, since only the handler sets it to False.
        WriteLogosAndGraphics = noErr
        Exit Function
CancelThis:
        noErr = False
        ' Style 48 shows the exclamation icon, and adding 16384 includes the Help button flag. For
        ' a runtime error ErrText has not been assigned, so the box shows no text.
        MsgBox((ErrText), 48 + 16384, "")
        WriteLogosAndGraphics = noErr
        Exit Function
    End Function
End Class
