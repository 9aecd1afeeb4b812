' Holds the application-wide state: application info, the paths of the word-list text files beside
' the executable, the single creator windows, and the registries of power and class controls.
' Initialise must run first, because it fills Application, which ClassXMLHandler reads for its
' version attribute, and builds both registries. The remaining helpers fill combo boxes and
' checked list boxes from those lists and clean file names. They also turn saved power XML into
' HTML: a ClassXMLHandler loads the XML, and each registered PowerControl in turn reads its data
' from it and fills its part of a template.
Imports System.IO

Module Core

    Public PowerSourcesFile As String
    Public DamageTypesFile As String
    Public EffectTypesFile As String
    Public AccessoriesFile As String
    Public SkillsFile As String
    Public ArmoursFile As String
    Public WeaponsFile As String
    Public ImplementsFile As String
    ''' <summary>
    ''' Nothing until Initialise runs.
    ''' </summary>
    Public Application As ApplicationInfo
    Public PowerCreatorWindow As New PowerCreator
    Public ClassCreatorWindow As New ClassCreator
    Public PowerCardCreatorWindow As New PowerCardCreator
    Public NewVersion As String
    ''' <summary>
    ''' RegisterPowerControls replaces this list with new instances, and each HTML conversion calls
    ''' it, so per-control state such as isDisabled is not carried across a conversion.
    ''' </summary>
    Public PowerControls As List(Of PowerControl)
    Public ClassControls As List(Of ClassControl)

    Public Sub Initialise()
        Application = New ApplicationInfo
        With Application
            .Name = "4e Power Toolkit"
            .Version = "0.2 Beta"
            .Path = My.Application.Info.DirectoryPath
        End With
        ' Each list file sits in the executable's folder, joined with a backslash.
        PowerSourcesFile = Application.Path & "\PowerSources.txt"
        AccessoriesFile = Application.Path & "\Accessories.txt"
        DamageTypesFile = Application.Path & "\DamageTypes.txt"
        EffectTypesFile = Application.Path & "\EffectTypes.txt"
        SkillsFile = Application.Path & "\Skills.txt"
        WeaponsFile = Application.Path & "\WeaponProficiencies.txt"
        ArmoursFile = Application.Path & "\ArmourProficiencies.txt"
        ImplementsFile = Application.Path & "\Implements.txt"
        RegisterPowerControls()
        RegisterClassControls()
    End Sub

    Public Class ApplicationInfo
        Public Name As String
        Public Version As String
        Public Path As String
        Public Function NameAndVersion() As String
            Return Name & " v" & Version
        End Function
    End Class

    ''' <summary>
    ''' For example "a  b" becomes "a&amp;nbsp; &amp;nbsp;b". Only CR LF pairs become line breaks,
    ''' so a lone LF is left as it is.
    ''' </summary>
    Public Function CRtoBR(ByVal text As String) As String
        'replace return newlines to <br>
        text = text.Replace(vbCrLf, "<br/>")
        'replace double spaces with nbsp
        text = text.Replace("  ", "&nbsp; &nbsp;")
        Return text
    End Function

    ''' <summary>
    ''' Returns Nothing when the file is missing. Lines starting with "//" are skipped, but blank
    ''' lines are kept and are filtered later by the ListTo helpers.
    ''' </summary>
    Public Function GetListFromTextFile(ByVal filename As String) As List(Of String)
        Dim FS As FileStream
        Dim RS As StreamReader
        Dim tLoadList As New List(Of String)
        If My.Computer.FileSystem.FileExists(filename) Then FS = New FileStream(filename, FileMode.Open, FileAccess.Read) Else Return Nothing
        RS = New StreamReader(FS)
        While RS.EndOfStream = False
            Dim ln As String = RS.ReadLine
            If ln.StartsWith("//") = False Then tLoadList.Add(ln)
        End While
        RS.Close()
        FS.Close()
        Return tLoadList
    End Function

    ''' <summary>
    ''' Items that are empty or only whitespace are skipped. Sorting happens before the first item
    ''' is selected, so the alphabetically first entry is shown. The box needs at least one item for
    ''' SelectedIndex 0 to be valid.
    ''' </summary>
    Public Function ListToComboBox(ByVal cb As ComboBox, ByVal list As List(Of String)) As ComboBox
        If Not (list Is Nothing) Then
            For Each item As String In list
                If item.TrimStart.Length > 0 Then
                    cb.Items.Add(item)
                End If
            Next
        End If
        cb.Sorted = True
        cb.SelectedIndex = 0
        Return cb
    End Function

    Public Function ListToCheckedListBox(ByVal clb As CheckedListBox, ByVal list As List(Of String)) As CheckedListBox
        If Not (list Is Nothing) Then
            For Each item As String In list
                If item.TrimStart.Length > 0 Then
                    clb.Items.Add(item)
                End If
            Next
        End If
        clb.Sorted = True
        ' For a CheckedListBox this only selects the first item and does not check it.
        clb.SelectedIndex = 0

        Return clb
    End Function

    Public Sub RegisterPowerControls()
        PowerControls = New List(Of PowerControl)
        PowerControls.Add(New pcGeneral)
        PowerControls.Add(New pcAction)
        PowerControls.Add(New pcKeywords)
        PowerControls.Add(New pcPreReqSpec)
        PowerControls.Add(New pcAttackPrimary)
        PowerControls.Add(New pcAttackSecondary)
        PowerControls.Add(New pcAttackTertiary)
    End Sub

    Public Sub RegisterClassControls()
        ClassControls = New List(Of ClassControl)
        ClassControls.Add(New ccGeneral)
        ClassControls.Add(New ccRole)
        ClassControls.Add(New ccPowerSource)
        ClassControls.Add(New ccKeyAbilities)
        ClassControls.Add(New ccArmourWeaponsImplements)
        ClassControls.Add(New ccDefenseBonus)
        ClassControls.Add(New ccHealth)
        ClassControls.Add(New ccSkills)
        ' Makes 31 ccPowers controls: i = 0 is "Features" and i = 1 to 30 give "Level 1" to "Level
        ' 30".
        For i = 0 To 30
            Dim pc As New ccPowers
            If i = 0 Then pc.ccName = "Features" Else pc.ccName = "Level " & i

            ClassControls.Add(pc)
        Next
        'powers handled dynamically
    End Sub

    ''' <summary>
    ''' Returns the first match's GlobalString, or "" when no control has that name.
    ''' </summary>
    Public Function GetGlobalStringOfClassControl(ByVal ccName As String) As String
        For Each cc As ClassControl In ClassControls
            If cc.ccName = ccName Then Return cc.GlobalString
        Next
        Return ""
    End Function

    Public Function GetGlobalStringOfPowerControl(ByVal pcName As String) As String
        For Each cc As PowerControl In PowerControls
            If cc.pcName = pcName Then Return cc.GlobalString
        Next

        Return ""
    End Function

    ''' <summary>
    ''' Checks every item whose displayed text equals one of the strings. Strings with no matching
    ''' item are ignored, and items are only ever checked, never unchecked.
    ''' </summary>
    Public Sub StuffCheckedListBox(ByVal clb As CheckedListBox, ByVal cList As List(Of String))
        For Each item As String In cList
            For i = 0 To clb.Items.Count - 1
                Dim itemText As String = clb.GetItemText(clb.Items(i))
                If itemText = item Then clb.SetItemChecked(i, True)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Strips spaces and punctuation, including ".", so any extension must be added afterwards. For
    ''' example "Magic Missile!" becomes "MagicMissile".
    ''' </summary>
    Public Function CreateValidFileName(ByVal filename As String) As String
        'remove all invalid characters
        filename = filename.Replace(" ", "")
        filename = filename.Replace("!", "")
        filename = filename.Replace("@", "")
        filename = filename.Replace("$", "")
        filename = filename.Replace("%", "")
        filename = filename.Replace("^", "")
        filename = filename.Replace("&", "")
        filename = filename.Replace("*", "")
        filename = filename.Replace("(", "")
        filename = filename.Replace(")", "")
        filename = filename.Replace("=", "")
        filename = filename.Replace("+", "")
        filename = filename.Replace("}", "")
        filename = filename.Replace("{", "")
        filename = filename.Replace("""", "")
        filename = filename.Replace("|", "")
        filename = filename.Replace("'", "")
        filename = filename.Replace(";", "")
        filename = filename.Replace(":", "")
        filename = filename.Replace("`", "")
        filename = filename.Replace("~", "")
        filename = filename.Replace("<", "")
        filename = filename.Replace(">", "")
        filename = filename.Replace(",", "")
        filename = filename.Replace(".", "")
        filename = filename.Replace("?", "")
        filename = filename.Replace("/", "")
        filename = filename.Replace("\", "")
        CreateValidFileName = filename
    End Function

    Public Function ImageFromHTML(ByVal tHTML As String) As Image
        'power cards are being created at 72dpi, as are BmpDS, writing text to a bmp results in it being 72dpi, so the cards need to be at this resolution
        Dim HTML_WB As New WebBrowser
        HTML_WB.DocumentText = tHTML
        HTML_WB.Document.Write(tHTML)
        ' The body's scroll rectangle gives the full rendered content size, which the browser is
        ' then sized to with a 24-pixel margin.
        Dim r As Rectangle = HTML_WB.Document.Body.ScrollRectangle
        HTML_WB.Height = r.Height + 24
        HTML_WB.Width = r.Width + 24
        Dim bmp As New Bitmap(HTML_WB.Width, HTML_WB.Height)
        bmp.SetResolution(72.0F, 72.0F)
        HTML_WB.DrawToBitmap(bmp, New Rectangle(0, 0, HTML_WB.Width, HTML_WB.Height))

        ' The crop removes 10 pixels on the left and 15 at the top through the negative draw
        ' offset, and 34 on the right and 39 at the bottom. For example, 400x300 content gives a
        ' 424x324 browser and a 380x270 result.
        Dim bmp2 As New Bitmap(HTML_WB.Width - 44, HTML_WB.Height - 54) 'crop the image
        bmp2.SetResolution(72.0F, 72.0F)
        Dim g = Graphics.FromImage(bmp2)
        g.DrawImageUnscaled(bmp, New Point(-10, -15))
        g.Dispose()
        bmp.Dispose()
        HTML_WB.Dispose()

        Return bmp2
    End Function

    ''' <summary>
    ''' Uses the part of the file name before its first dot, in the same folder. For example
    ''' "C:\t\card.v2.html" gives "C:\t\card.css". A name with no dot gives Nothing.
    ''' </summary>
    Public Function GetCSSFileName(ByVal filename As String) As String
        If filename.Length > 0 And filename.Contains(".") Then
            Dim CSPlit As String = My.Computer.FileSystem.GetName(filename)
            Dim stringArray As String() = CSPlit.Split(".")
            Dim ParentPath As String = My.Computer.FileSystem.GetParentPath(filename)

            Return ParentPath & "\" & stringArray(0) & ".css"
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Uses the built-in template and CSS unless a template path is given, in which case the CSS is
    ''' taken from the matching .css file beside it. The CSS is wrapped in a head style block and
    ''' put before the filled template. The result is Nothing when the power file fails to load or
    ''' either template file can't be read.
    ''' </summary>
    Public Function PowerXMLToPowerCardHTML(ByVal filename As String, Optional ByVal templatename As String = "")

        Dim PowerHTML As String = ""
        Dim powercss As String = ""
        If templatename.Length = 0 Then
            PowerHTML = My.Resources.powercardtemplate_html
            powercss = My.Resources.powercardtemplate_css
        Else
            PowerHTML = GrabTextFromFile(templatename)
            powercss = GrabTextFromFile(Core.GetCSSFileName(templatename))
        End If

        Dim cssTag As String = "<head><style type=" & Chr(34) & "text/css" & Chr(34) & ">" & powercss & "</style></head>"

        ' Fresh control instances are created, so each card is filled only from this file's data.
        RegisterPowerControls()
        Dim tPower As New ClassXMLHandler
        tPower.Load(filename)

        If tPower.LoadError = False And PowerHTML IsNot Nothing And powercss IsNot Nothing Then
            For Each pc As PowerControl In PowerControls
                pc.FromXML(tPower)
                ' Each control rewrites the template in registry order, so every one sees the
                ' output of the controls before it.
                PowerHTML = pc.ToPowerCardHTML(PowerHTML)
            Next
            tPower.Close()

            PowerHTML = cssTag & vbCrLf & PowerHTML
            Return PowerHTML
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Returns Nothing on any read error, which the callers check before using the template.
    ''' </summary>
    Private Function GrabTextFromFile(ByVal filename As String) As String
        Dim tResponse As String = ""
        Dim RS As StreamReader
        Try
            RS = New StreamReader(filename)
            tResponse = RS.ReadToEnd
            RS.Close()
            Return tResponse
        Catch
            'couldn't open the template!!
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' NoCSS leaves out the power_css resource that is otherwise put before the template.
    ''' </summary>
    Public Function PowerXMLToPowerHTML_NoFile(ByVal XML As String, Optional ByVal NoCSS As Boolean = False)
        Dim PowerHTML As String = My.Resources.power_css & My.Resources.powertemplate_html
        If NoCSS = True Then PowerHTML = My.Resources.powertemplate_html

        RegisterPowerControls()
        Dim tPower As New ClassXMLHandler
        tPower.LoadXML(XML)

        If tPower.LoadError = False Then
            For Each pc As PowerControl In PowerControls
                pc.FromXML(tPower)
                PowerHTML = pc.ToHTML(PowerHTML)
            Next
            tPower.Close()

            Return PowerHTML
        Else
            Return Nothing
        End If
    End Function

    Public Function PowerXMLToPowerHTML(ByVal filename As String)

        Dim PowerHTML As String = My.Resources.power_css & My.Resources.powertemplate_html

        RegisterPowerControls()
        Dim tPower As New ClassXMLHandler
        tPower.Load(filename)

        If tPower.LoadError = False Then
            For Each pc As PowerControl In PowerControls
                pc.FromXML(tPower)
                PowerHTML = pc.ToHTML(PowerHTML)
            Next
            tPower.Close()

            Return PowerHTML
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Returns "" when the file does not exist.
    ''' </summary>
    Public Function GetPowerXML(ByVal filename As String)
        Dim RS As StreamReader
        Dim tPower As String = ""
        If My.Computer.FileSystem.FileExists(filename) Then
            RS = New StreamReader(filename)
            tPower = RS.ReadToEnd()
            RS.Close()
        End If

        Return tPower
    End Function

    ''' <summary>
    ''' Looks up a registered power control by its pcName, taking the first match.
    ''' </summary>
    Public Function GetRegisteredPowerControl(ByVal pcTitle As String)
        For Each p As PowerControl In PowerControls
            If p.pcName = pcTitle Then Return p
        Next
        Return True
    End Function

    ''' <summary>
    ''' A name with no registered control counts as enabled.
    ''' </summary>
    Public Function RequiredControlIsEnabled(ByVal pcTitle As String) As Boolean
        For Each p As PowerControl In PowerControls
            If p.pcName = pcTitle Then Return Not p.isDisabled
        Next
        Return True
    End Function

    ''' <summary>
    ''' Calls ToggleEnable on each control that names pcTitle as its RequiresControl.
    ''' </summary>
    Public Sub DisableDependentControls(ByVal pcTitle As String)
        For Each p As PowerControl In PowerControls
            If p.RequiresControl = pcTitle Then p.ToggleEnable()
        Next
    End Sub

    Public Function GatherWordsFromCheckedListBox(ByVal clb As CheckedListBox) As String
        Dim tList As String = ""
        For Each item As String In clb.CheckedItems
            tList &= item & ", "
        Next
        ' Drops the trailing ", ": checked A and B give "A, B". This separator differs from the
        ' plain comma used by ClassXMLHandler.AddControlDataArray.
        If tList.Length > 0 Then Return tList.Substring(0, tList.Length - 2) Else Return ""
    End Function

End Module
