' Builds and reads the XML documents that store a custom class or a custom power. Writing goes
' Initialise, then AddPowerControl or AddClassControl to open a section, then the AddControlData
' methods to put one child element per form control into that section, then Commit to serialize
' and reset. Reading goes Load or LoadXML, which set RootID from the root element's name. The Get
' and Set methods then find a section by its id attribute using XPath built from the root name,
' RootID and the control name.
Imports System.Xml
Imports System.IO
Imports System.Text


Public Class ClassXMLHandler

    ''' <summary>
    ''' The document being built or read. Commit swaps in a new empty one, while Close leaves it
    ''' Nothing.
    ''' </summary>
    Dim XMLData As New XmlDocument
    Dim XMLRoot As XmlElement
    ''' <summary>
    ''' The section the AddControlData methods append to. It is Nothing until AddPowerControl or
    ''' AddClassControl runs, and again after a Commit call.
    ''' </summary>
    Dim XMLSubRoot As XmlElement
    ''' <summary>
    ''' The section element name, "ClassControl" or "PowerControl", used in every lookup. It stays
    ''' "" until Load or LoadXML recognises the root, and it keeps its old value if the root has
    ''' neither name.
    ''' </summary>
    Dim RootID As String = ""
    ''' <summary>
    ''' Set to True by Load or LoadXML on any exception and never set back to False here, so one
    ''' handler reports only its first failure.
    ''' </summary>
    Public LoadError As Boolean = False

    ''' <summary>
    ''' isClassFile wins when both flags are True. The root's version attribute comes from
    ''' Core.Application, so Core.Initialise must have run first.
    ''' </summary>
    Public Sub Initialise(Optional ByVal isClassFile As Boolean = False, Optional ByVal isPowerFile As Boolean = False)

        If isClassFile = True Then
            XMLRoot = XMLData.CreateElement("CustomClass_4epc")
            XMLRoot.SetAttribute("version", Core.Application.Version)
        ElseIf isPowerFile = True Then
            XMLRoot = XMLData.CreateElement("CustomPower_4epc")
            XMLRoot.SetAttribute("version", Core.Application.Version)
        End If

        XMLData.AppendChild(XMLRoot)

    End Sub

    Public Sub AddPowerControl(ByVal pcName As String)
        XMLSubRoot = XMLData.CreateElement("PowerControl")
        XMLSubRoot.SetAttribute("id", pcName)
        XMLRoot.AppendChild(XMLSubRoot)
    End Sub

    Public Sub AddClassControl(ByVal ccName As String)
        XMLSubRoot = XMLData.CreateElement("ClassControl")
        XMLSubRoot.SetAttribute("id", ccName)
        XMLRoot.AppendChild(XMLSubRoot)
    End Sub

    ''' <summary>
    ''' After either commit, a new AddPowerControl or AddClassControl is needed before more control
    ''' data can be added.
    ''' </summary>
    Public Sub CommitPowerControl()
        XMLSubRoot = Nothing
    End Sub

    Public Sub CommitClassControl()
        XMLSubRoot = Nothing
    End Sub

    ''' <summary>
    ''' Returns the OuterXml of each child of the first matching section. A section with two
    ''' children gives a two-item list, each item being one child's full markup.
    ''' </summary>
    Public Function GetPowerControlArrayData(ByVal ccName As String) As List(Of String)
        'by data we mean any elements that contain an array of data, such as Class Features in Powers or Class Traits in the Class Features Control in the Class Creator
        Dim CustomData As XmlElement
        Dim fr As XmlElement
        Dim cData As New List(Of String)
        Dim DSXPath As String = "/" & XMLRoot.Name & "//" & RootID & "[@id='" & ccName & "']"
        fr = XMLData.SelectSingleNode(DSXPath)
        For Each CustomData In fr.ChildNodes
            cData.Add(CustomData.OuterXml)
        Next

        Return cData
    End Function

    Public Sub AddPowerControlData(ByVal InputXML As String)

        Dim txr As New XmlDocument
        txr.LoadXml(InputXML)
        Dim ptr As XmlElement
        'start from the document element (ie. the custom data root), past any XML declaration, as we're using doc.import which copies the root node
        ptr = txr.DocumentElement

        ' ImportNode makes a deep copy owned by XMLData, because a node from another XmlDocument
        ' can't be appended directly.
        XMLSubRoot.AppendChild(XMLData.ImportNode(ptr, True))
    End Sub

    Public Sub AddControlDataString(ByVal Control As Control)
        Dim tXMLData As XmlElement : tXMLData = XMLData.CreateElement(Control.Name)
        tXMLData.InnerText = Control.Text
        XMLSubRoot.AppendChild(tXMLData)
    End Sub

    Public Sub AddControlDataChecked(ByVal Control As CheckBox)
        Dim tXMLData As XmlElement : tXMLData = XMLData.CreateElement(Control.Name)
        ' The Boolean is converted to the text "True" or "False".
        tXMLData.InnerText = Control.Checked
        XMLSubRoot.AppendChild(tXMLData)
    End Sub

    ''' <summary>
    ''' The parameter is untyped, so Name and Value are resolved at run time and any control with
    ''' both members can be passed.
    ''' </summary>
    Public Sub AddControlDataValue(ByVal Control)
        Dim tXMLData As XmlElement : tXMLData = XMLData.CreateElement(Control.Name)
        tXMLData.InnerText = Control.Value
        XMLSubRoot.AppendChild(tXMLData)
    End Sub

    Public Sub AddControlDataArray(ByVal Control As CheckedListBox)
        Dim tXMLData As XmlElement : tXMLData = XMLData.CreateElement(Control.Name)
        Dim tList As String = ""
        For Each item As String In Control.CheckedItems
            tList &= item & ","
        Next
        ' Drops the trailing comma: checked items A and B give "A,B,", which becomes "A,B". With
        ' nothing checked the element stays empty. An item containing a comma comes back as two
        ' items from GetDataStringArrayForControl.
        If tList.Length > 0 Then tXMLData.InnerText = tList.Substring(0, tList.Length - 1)
        XMLSubRoot.AppendChild(tXMLData)
    End Sub

    ''' <summary>
    ''' Serializes to memory for the return value and also writes the file when a name is given. It
    ''' then resets the handler, so Initialise is needed before building another document.
    ''' </summary>
    Public Function Commit(Optional ByVal filename As String = "") As String

        Dim XmlMs As New MemoryStream()
        XMLData.Save(XmlMs)
        XmlMs.Position = 0
        If filename.Length > 0 Then XMLData.Save(filename)
        XMLData = Nothing
        XMLData = New XmlDocument
        XMLRoot = Nothing
        XMLSubRoot = Nothing
        ' The reader takes only the written bytes and drops a byte order mark.
        Return New StreamReader(XmlMs).ReadToEnd()

    End Function

    ''' <summary>
    ''' Leaves XMLData as Nothing, so a later Load on this handler fails and sets LoadError.
    ''' </summary>
    Public Sub Close()
        XMLData = Nothing
        XMLRoot = Nothing
    End Sub

    Public Sub Load(ByVal filename As String)
        Try
            XMLData.Load(filename)
            '-- Check: are we looking at a custom class file?
            XMLRoot = XMLData.DocumentElement
            If XMLRoot.Name = "CustomClass_4epc" Then RootID = "ClassControl"
            If XMLRoot.Name = "CustomPower_4epc" Then RootID = "PowerControl"
        Catch
            LoadError = True
        End Try
    End Sub

    Public Sub LoadXML(ByVal xml As String)
        Try
            XMLData.LoadXml(xml)
            '-- Check: are we looking at a custom class file?
            XMLRoot = XMLData.DocumentElement
            If XMLRoot.Name = "CustomClass_4epc" Then RootID = "ClassControl"
            If XMLRoot.Name = "CustomPower_4epc" Then RootID = "PowerControl"
        Catch
            LoadError = True
        End Try
    End Sub

    Public Function GetDataStringForControl(ByVal pcName As String, ByVal control As Control) As String

        Dim fr As XmlElement
        ' For example "/CustomPower_4epc//PowerControl[@id='General']//cb_Level". A missing
        ' element gives "".
        Dim xpath As String = "/" & XMLRoot.Name & "//" & RootID & "[@id='" & pcName & "']//" & control.Name
        fr = XMLData.SelectSingleNode(xpath)
        If fr Is Nothing Then Return "" Else Return fr.InnerText
    End Function

    Public Function GetDataStringArrayForControl(ByVal pcName As String, ByVal control As Control) As List(Of String)
        Dim fr As XmlElement
        Dim xpath As String = "/" & XMLRoot.Name & "//" & RootID & "[@id='" & pcName & "']//" & control.Name
        fr = XMLData.SelectSingleNode(xpath)
        ' A missing element gives Nothing rather than an empty list. An element that exists but is
        ' empty gives a list holding one "" entry.
        If fr Is Nothing Then Return Nothing

        Dim splitter As String() = fr.InnerText.Split(",")
        Dim rList As New List(Of String)
        For Each s As String In splitter
            rList.Add(s)
        Next

        Return rList
    End Function

    ''' <summary>
    ''' Only answers for power files. Class files and unloaded handlers get Nothing.
    ''' </summary>
    Public Function GetPowerFrequency()
        If RootID = "PowerControl" Then
            Dim fr As XmlElement
            Dim xpath As String = "/" & XMLRoot.Name & "//" & RootID & "[@id='Keywords']//cb_Frequency"
            fr = XMLData.SelectSingleNode(xpath)
            Return fr.InnerText
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' A level of "Feature" forces the power type to "Feature". Any other level turns a "Feature"
    ''' type back to "Attack" and leaves other types unchanged.
    ''' </summary>
    Public Sub SetPowerLevel(ByVal Level As String)
        Dim fr As XmlElement
        Dim xpath As String

        If RootID = "PowerControl" Then

            xpath = "/" & XMLRoot.Name & "//" & RootID & "[@id='General']//cb_Level"
            fr = XMLData.SelectSingleNode(xpath)
            fr.InnerText = Level

            xpath = "/" & XMLRoot.Name & "//" & RootID & "[@id='General']//cb_PowerType"
            fr = XMLData.SelectSingleNode(xpath)
            If Level = "Feature" Then
                fr.InnerText = "Feature"
            Else
                If fr.InnerText = "Feature" Then fr.InnerText = "Attack"
            End If

        End If

    End Sub

    Public Sub SetPowerClassName(ByVal Name As String)

        If RootID = "PowerControl" Then
            Dim fr As XmlElement
            Dim xpath As String = "/" & XMLRoot.Name & "//" & RootID & "[@id='General']//txt_Class"
            fr = XMLData.SelectSingleNode(xpath)
            fr.InnerText = Name
        End If

    End Sub

    ''' <summary>
    ''' Unlike Commit, this returns the current markup without resetting the document.
    ''' </summary>
    Public Function XML() As String
        Return XMLData.OuterXml
    End Function

End Class
