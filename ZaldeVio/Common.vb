' Shared helpers: a pattern-download history kept in Patterns.xml through one module-level
' dataset, hex and ASCII conversions used to build twenty-character pattern names, modal message
' and password boxes, settings access, and checks on processes and the network. To record a
' download, AddDownloadedPattern calls OpenPatternsDataset, which reloads the file into dsP; it
' then appends a row and rewrites the whole file. PatternsDataset hands out that same dsP
' instance. GetPatternName relies on HexToString to decode each slot. The message helpers block
' until their dialog closes.
Imports KosiPatternMemory.ManageAllPatterns
Imports Pantheon.Software.Core
Imports System.IO
Imports System.Text
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Public Module Common

    ''' <summary>
    ''' Read once, when the module is first used, so a later change to the setting is not picked up
    ''' here.
    ''' </summary>
    Public DefaultMics As Integer = My.Settings.DefaultMicroliters


#Region "Local Variables & Variables from MDI Form"
    Public Soft As String
    Public DownloadSlot As String = ""
    ''' <summary>
    ''' The only dataset instance; OpenPatternsDataset clears and refills it, and PatternsDataset
    ''' returns it unchanged.
    ''' </summary>
    Public dsP As New dsPatterns
#End Region

#Region "Functions"
    ''' <summary>
    ''' The lazy match removes each tag by its shortest span, together with any ampersands right
    ''' after it: "&lt;br&gt;&amp;&amp;x" becomes "x".
    ''' </summary>
    Public Function StripTags(ByVal html As String) As String
        Return System.Text.RegularExpressions.Regex.Replace(html, "<.*?>&*", "")
    End Function

    'Function to check if a number is odd
    Public Function IsOdd(ByVal lngNumber As Long) As Boolean
        ' Mod keeps the sign, so -3 gives -1, which is still nonzero and counts as odd.
        IsOdd = ((lngNumber Mod 2) <> 0)
    End Function


#Region "Login Function (0x01)"
    Class MyObject

        Public Text As String
        Public Value As Long

        Public Sub New(ByVal text As String, ByVal value As Long)
            Me.Text = text
            Me.Value = value
        End Sub
        Public Overrides Function ToString() As String
            Return Text.ToString
        End Function
    End Class

    ''' <summary>
    ''' Returns whatever Password holds once the modal box closes, however it was closed.
    ''' </summary>
    Public Function DoPassword(Title As String) As String

        Dim pw As New PasswordBox(Title)
        pw.BringToFront()
        pw.ShowDialog()

        Return pw.Password

    End Function

#End Region

#Region "GetUser Index"
    ''' <summary>
    ''' Indexes 1 to 3 are users and 4 to 5 are masters; 0 or any other value gives "None".
    ''' </summary>
    Public Function GetUser(Index As Integer) As String
        Select Case Index

            Case 1
                Return "User #1"
            Case 2
                Return "User #2"
            Case 3
                Return "User #3"
            Case 4
                Return "Master #1"
            Case 5
                Return "Master #2"
            Case Else
                Return "None"

        End Select
    End Function
#End Region

    Public Delegate Sub delButtons(C As System.Windows.Forms.Control, Enable As Boolean)
    Public SetButtonState As delButtons = AddressOf EnableDisableButtons

    ''' <summary>
    ''' Only Buttons change state; any other control passes through without effect.
    ''' </summary>
    Public Sub EnableDisableButtons(C As System.Windows.Forms.Control, Enable As Boolean)
        If TypeOf C Is System.Windows.Forms.Button Then
            CType(C, System.Windows.Forms.Button).Enabled = Enable
        End If

    End Sub

    ''' <summary>
    ''' Needs at least ten hex strings, one per name slot, each decoded two digits per character.
    ''' </summary>
    Public Function GetPatternName(values As System.Collections.ObjectModel.Collection(Of String)) As String
        Dim sPatName As String = ""
        Dim sHexNames() As String = New String(9) {}

        For i As Integer = 0 To 9
            sHexNames(i) = HexToString(values(i))
        Next

        ' Walks back from slot 9, blanking trailing zero slots: with "0000" in slots 9 and 8 and
        ' "4142" in slot 7, slots 9 and 8 become two spaces and the loop stops at 7. A slot that
        ' is not a plain number makes the comparison throw, which also ends the loop.
        For i As Integer = 9 To 0 Step -1
            Try

                If values(i) > 0 Then Exit For
                If values(i) = 0 Then
                    'add a space
                    sHexNames(i) = "  "
                End If

            Catch ex As Exception
                Exit For
            End Try
        Next

        For i As Integer = 0 To 9
            'sHexNames contains letters and numbers....can be any combination for first name of pattern!
            'if it contains a quote then skip!
            If sHexNames(i).Contains(ControlChars.Quote.ToString) Then
                sHexNames(i) = "  "
            End If

            sPatName &= sHexNames(i)

        Next

        Dim len As Integer = sPatName.Length
        sPatName = sPatName.Replace(".", " ")
        len = sPatName.Length

        ' Pads to at least 20 characters; a longer name keeps its length.
        Do Until len >= 20
            sPatName &= " "
            len = sPatName.Length
        Loop

        Dim strNewString As String = ""

        ' Only letters, digits and whitespace are copied, so NUL characters from undecoded zero
        ' slots and other symbols drop out, and the result can be shorter than 20.
        For Each ch As Char In sPatName.ToCharArray
            If Char.IsLetterOrDigit(ch) Or Char.IsWhiteSpace(ch) Then
                strNewString = strNewString & ch
            Else
                ch = " "
            End If
        Next

        Return strNewString

    End Function


    ''' <summary>
    ''' The whole dataset is rewritten to Patterns.xml after every added row, and the date is stored
    ''' as text year first (yyyy-MM-dd), so the history's text sort puts the newest first.
    ''' </summary>
    Public Sub AddDownloadedPattern(Program As String, Name As String, dDate As Date)
        ' Reloading first means the new row joins the file's current contents instead of whatever
        ' dsP held.
        OpenPatternsDataset()
        Dim row As dsPatterns.dtPatternsRow = PatternsDataset.dtPatterns.NewdtPatternsRow

        row.Programs = Program
        row.Name = Name
        row._Date = dDate.ToString("yyyy-MM-dd")

        PatternsDataset.dtPatterns.AdddtPatternsRow(row)
        PatternsDataset.WriteXml(AppPath() & "Patterns.xml")

    End Sub

    Public Sub OpenPatternsDataset()
        If File.Exists(AppPath() & "Patterns.xml") Then
            ' Clearing before ReadXml stops the file's rows from being merged onto rows already in
            ' memory.
            dsP.Clear()
            dsP.ReadXml(AppPath() & "Patterns.xml")
        Else
            ' When there is no file, the current contents of dsP, possibly empty, are written out
            ' to create it.
            dsP.WriteXml(AppPath() & "Patterns.xml")
        End If

    End Sub

    Public ReadOnly Property PatternsDataset() As dsPatterns
        Get
            Return dsP
        End Get
    End Property

    Enum HelpSelection
        ConnectBlue
    End Enum

    ''' <summary>
    ''' Balloon time-outs, in seconds.
    ''' </summary>
    Enum Delay
        Slow = 5
    End Enum

#Region "Error messages"
    Enum ReadOrSend
        Read
        Send
    End Enum

#End Region

#Region "File Selection (File Menu)"
    Enum FileSelectionEnum
        NewPattern
        OpenPattern
        SavePattern
        SaveAsPattern
        DeletePattern
        None
    End Enum
#End Region

    ''' <summary>
    ''' Only adds 0.05 without rounding: 1.23 gives about 1.28.
    ''' </summary>
    Public Function RoundUp(ByVal num As Single) As Single
        Return num + 0.05
    End Function

    Public Function AppPath() As String
        ' Ends with the folder separator so file names can be appended directly.
        Return Application.StartupPath & IO.Path.DirectorySeparatorChar
    End Function

    Public Sub CloseKosi()
        ' Any result other than No, including a dismissed box, stops the application at once
        ' through End.
        If Common.DoQuestionBalloon("Close Kosi and Exit?", "Exit") <> DialogResult.No Then
            End
        End If
    End Sub

    Public Sub CloseKosiPage()
        If Common.DoQuestionBalloon("Close Kosi and Exit?", "Exit") <> DialogResult.No Then
            End
        End If
    End Sub

    Public Sub doBalloon(msg As String, TimeOut As Integer)
        Dim mb As New MyMessageBox(msg, TimeOut)
        mb.ShowDialog()

    End Sub

    Public Sub doBalloon(msg As String, TimeOut As Integer, OKText As String)
        Dim mb As New MyMessageBox(msg, OKText, TimeOut)
        mb.ShowDialog()

    End Sub

    Public Function DoQuestionBalloon(msg As String, OKText As String) As DialogResult
        ' Question boxes pass -1 as the time-out, where doBalloon passes the caller's value.
        Dim mb As New MyMessageBox(msg, OKText, -1)
        Return mb.ShowDialog

    End Function

    Public Function DoPatternQuestionBalloon(msg As String, OKText As String, Slot As String) As DialogResult
        Dim mb As New MyPatternMessageBox(msg, OKText, -1, Slot)
        Return mb.ShowDialog

    End Function

    Public Sub KillExcel()
        ' Force-kills every process named EXCEL that this process may end, so unsaved work in them
        ' is lost.
        Dim processes = System.Diagnostics.Process.GetProcessesByName("EXCEL")
        For Each myProcess As Process In processes
            myProcess.Kill()
        Next
    End Sub

    Public Sub KillAdobe()
        Dim processes = System.Diagnostics.Process.GetProcessesByName("AcroRD32")
        For Each myProcess As Process In processes
            myProcess.Kill()
        Next
    End Sub

    Public Function ReadSetting(ByVal Item As String) As String
        ' An unknown setting name throws; the stored value is converted to String on return.
        Return My.Settings.Item(Item)
    End Function

    Public Sub WriteSettings(ByVal Item As String, ByVal Value As String)

        ' Each overload saves straight away, so every call writes the settings file.
        My.Settings.Item(Item) = Value
        My.Settings.Save()

    End Sub

    Public Sub WriteSettings(ByVal Item As String, ByVal Value As Boolean)

        My.Settings.Item(Item) = Value
        My.Settings.Save()

    End Sub

    Public Sub WriteSettings(ByVal Item As String, ByVal Value As Integer)
        My.Settings.Item(Item) = Value
        My.Settings.Save()

    End Sub

#Region "Convert Hex to ASCII string"
    ''' <summary>
    ''' Reads two hex digits per character: "4142" gives "AB", and an empty string gives "".
    ''' </summary>
    Public Function HexToString(ByVal Data As String) As String

        Try
            Dim hc As String = ""
            Dim str As String = ""

            Do While Data.Length > 0
                hc = Convert.ToChar(Convert.ToUInt32(Data.Substring(0, 2), 16)).ToString
                Data = Data.Substring(2, Data.Length - 2)
                str += hc
            Loop
            Return str

        Catch ex As Exception
            ' An odd length or a bad digit pair makes the whole result the literal text "00", not
            ' characters.
            Return "00"
        End Try
    End Function

#End Region

#Region "Convert ASCII to Hex string"
    Public Function StringToHex(ByVal Data As String) As String
        Dim hc As String = ""
        Dim str As String = ""
        Do While Data.Length > 0

            ' Hex drops leading zeros, so a character code below 0x10 adds only one digit; "A"
            ' adds "41", but a tab adds "9".
            hc = Hex(Asc(Data.Substring(0, 1).ToString))
            Data = Data.Substring(1, Data.Length - 1)
            str += hc

        Loop
        Return str
    End Function

#End Region

#Region "Convert Hex to Integer"
    Public Function HexToInteger(ByVal HexVal As String) As Integer

        ' Keeps only the first four digits, so the result stays within 0 to 65535: "1A2B3" becomes
        ' "1A2B", which is 6699.
        Do While HexVal.Length > 4
            HexVal = HexVal.Remove(HexVal.Length - 1, 1)
        Loop

        HexToInteger = "&H" & HexVal

    End Function
#End Region

    Public Function GotInternet() As Boolean
        Try

            Dim request As System.Net.HttpWebRequest = System.Net.WebRequest.Create("http://www.google.com")

            ' A failing status raises WebException, which is caught below and returns False.
            Dim response As System.Net.HttpWebResponse = request.GetResponse()

            request.Abort()
            If response.StatusCode = Net.HttpStatusCode.OK Then
                Return True
            End If

        Catch webEx As System.Net.WebException
            Return False
        Catch Ex As Exception
            Return False
        End Try
        ' A response that completes without an exception returns True whatever its status.
        Return True
    End Function

#End Region
End Module
