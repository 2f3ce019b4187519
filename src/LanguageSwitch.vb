Imports Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.Collections
Imports System.Xml
Imports System.Data
Imports System.Windows.Forms

'Reading translation text
Public Class LanguageSwitch

    ''' <summary>
    ''' Builds a two-column table from LanguageList/Item in AppConfig.xml: the Language attribute is
    ''' the display name and the value attribute is the stored language value.
    ''' </summary>
    Public Shared Function GetLanguageList() As DataTable
        Dim dt As New DataTable("dtLanguageList")
        dt.Columns.Add("languageName", GetType (String))
        dt.Columns.Add("languageValue", GetType (String))
        Dim xmlDoc As XmlDocument
        Dim strPath As String
        ' Create a reader to read the XML file
        Dim reader As XmlReader = Nothing

        ' Load the XML file
        strPath = Application.StartupPath
        reader = New XmlTextReader(strPath & "\languageConfig\AppConfig.xml")
        ' Clearing the resolver keeps the reader from fetching external DTDs or entities that the
        ' file references.
        DirectCast(reader, XmlTextReader).XmlResolver = Nothing
        xmlDoc = New XmlDocument()
        xmlDoc.Load(reader)
        ' Get the document element and the nodes
        Dim xmlRootNode As XmlNode = xmlDoc.DocumentElement
        Dim itemsList As XmlNodeList = xmlRootNode.SelectNodes("LanguageList/Item")
        Dim xmlItem As XmlNode
        Dim xmlLanguageName As XmlNode
        Dim xmlLanguageFileName As XmlNode

        For Each xmlItem In itemsList
            Try
                xmlLanguageName = xmlItem.SelectSingleNode("@Language")
                xmlLanguageFileName = xmlItem.SelectSingleNode("@value")
                ' Items with an empty Language attribute are skipped. A missing attribute makes
                ' SelectSingleNode return Nothing, and the NullReferenceException that follows is
                ' not caught by the FormatException handler.
                If xmlLanguageName.InnerText <> "" Then
                    dt.Rows.Add(New [Object]() {xmlLanguageName.InnerText, xmlLanguageFileName.InnerText})
                End If
            Catch e As FormatException
                Console.WriteLine(e.ToString())
            End Try
        Next
        reader.Close()
        Return dt
    End Function

    ''' <summary>
    ''' Returns the default language in "LanguageDefine.xml" file
    ''' </summary>
    Public Shared Function ReadDefaultLanguage() As String
        Dim xmlDoc As XmlDocument
        Dim reader As Object
        Dim xmlRootNode As XmlNode
        Dim xmlFileNameNode As XmlNode
        Dim currentLanguage As String

        ' Create a reader to read the XML file
        reader = New XmlTextReader(Application.StartupPath & "\languageConfig/LanguageDefine.xml")
        DirectCast(reader, XmlTextReader).XmlResolver = Nothing

        ' Load the XML file
        xmlDoc = New XmlDocument()
        xmlDoc.Load(reader)

        ' Get the document element and the nodes
        xmlRootNode = xmlDoc.DocumentElement
        ' The root must have a DefaultLanguage child element. Its text is the language name that
        ' ReadResource appends to "AppResource_".
        xmlFileNameNode = xmlRootNode.SelectSingleNode("DefaultLanguage")

        currentLanguage = xmlFileNameNode.ToString()
        If xmlFileNameNode.InnerText <> "" Then
            currentLanguage = xmlFileNameNode.InnerText
        End If

        reader.Close()

        Return currentLanguage

    End Function


    ''' <summary>
    ''' Writes a language to the "LanguageDefine.xml" file
    ''' </summary>
    ''' <param name="lang"></param>
    Public Shared Sub WriteDefaultLanguage(ByVal lang As String)
        Dim xmlDoc As New XmlDocument
        xmlDoc.Load(Application.StartupPath & "\languageConfig/LanguageDefine.xml")
        ' Only the root's DefaultLanguage text is changed, so the file keeps the shape that
        ' ReadDefaultLanguage reads.
        xmlDoc.DocumentElement.SelectSingleNode("DefaultLanguage").InnerText = lang
        xmlDoc.Save(Application.StartupPath & "\languageConfig/LanguageDefine.xml")

    End Sub

    ''' <summary>
    ''' Reads the resource of control's text
    ''' </summary>
    ''' <param name="frmName">form name</param>
    ''' <param name="lang">language</param>
    Private Shared Function ReadResource(ByVal frmName As String, ByVal lang As String) As Hashtable

        Dim htTextKey As New Hashtable
        Dim xmlDoc As XmlDocument
        Dim reader As XmlReader = Nothing
        Dim strPath As String
        Dim fi As FileInfo
        ' Load the XML file
        strPath = Application.StartupPath
        ' The lang value goes straight into the file name, so "French" looks for
        ' AppResource_French.xml. If that file is missing, English is used.
        fi = New FileInfo(strPath & "\languageConfig/AppResource_" & lang & ".xml")
        If fi.Exists = False Then
            reader = New XmlTextReader(strPath & "\languageConfig/AppResource_English.xml")
        Else
            reader = New XmlTextReader(strPath & "\languageConfig/AppResource_" & lang & ".xml")
        End If
        DirectCast(reader, XmlTextReader).XmlResolver = Nothing
        xmlDoc = New XmlDocument()
        xmlDoc.Load(reader)
        ' Get the document element and the nodes
        Dim xmlRootNode As XmlNode = xmlDoc.DocumentElement
        ' The form name is placed inside a single-quoted XPath literal. A name containing an
        ' apostrophe makes the expression invalid.
        Dim itemsList As XmlNodeList = xmlRootNode.SelectNodes("Form[Name='" & frmName & "']/Controls/Control")
        Dim xmlItem As XmlNode
        Dim xmlControlName As XmlNode
        Dim xmlControlText As XmlNode

        For Each xmlItem In itemsList
            Try
                xmlControlName = xmlItem.SelectSingleNode("@name")
                xmlControlText = xmlItem.SelectSingleNode("@text")
                'Store the control key as key & the text as value in the Hashtable
                If xmlControlName.InnerText <> "" Then
                    ' Hashtable.Add throws ArgumentException for a duplicate control name. That
                    ' exception is not a FormatException, so it escapes this method.
                    htTextKey.Add(xmlControlName.InnerText, xmlControlText.InnerText)
                End If
            Catch e As FormatException
                Console.WriteLine(e.ToString())
            End Try
        Next
        reader.Close()
        Return htTextKey
    End Function
    'Reading translation showtext from AppResource_*.xml 
    Public Shared Function ReadShowTextResource(ByVal frmName As String, ByVal lang As String) As Hashtable

        Dim htTextKey As New Hashtable
        Dim xmlDoc As XmlDocument
        Dim reader As XmlReader = Nothing
        Dim strPath As String
        Dim fi As FileInfo
        ' Load the XML file
        strPath = Application.StartupPath
        fi = New FileInfo(strPath & "\languageConfig/AppResource_" & lang & ".xml")
        If fi.Exists = False Then
            reader = New XmlTextReader(strPath & "\languageConfig/AppResource_English.xml")
        Else
            reader = New XmlTextReader(strPath & "\languageConfig/AppResource_" & lang & ".xml")
        End If
        DirectCast(reader, XmlTextReader).XmlResolver = Nothing
        xmlDoc = New XmlDocument()
        xmlDoc.Load(reader)
        ' Get the document element and the nodes
        Dim xmlRootNode As XmlNode = xmlDoc.DocumentElement
        ' Reads ShowText/Items/Item entries rather than Form/Controls/Control, with the same
        ' name-to-text mapping and English fallback.
        Dim itemsList As XmlNodeList = xmlRootNode.SelectNodes("ShowText[Name='" & frmName & "']/Items/Item")
        Dim xmlItem As XmlNode
        Dim xmlControlName As XmlNode
        Dim xmlControlText As XmlNode

        For Each xmlItem In itemsList
            Try
                xmlControlName = xmlItem.SelectSingleNode("@name")
                xmlControlText = xmlItem.SelectSingleNode("@text")
                'Store the control key as key & the text as value in the Hashtable
                If xmlControlName.InnerText <> "" Then
                    htTextKey.Add(xmlControlName.InnerText, xmlControlText.InnerText)
                End If
            Catch e As FormatException
                Console.WriteLine(e.ToString())
            End Try
        Next
        reader.Close()
        Return htTextKey
    End Function

    ''' <summary>
    ''' Sets the language of controls in the specified Form.
    ''' </summary>
    ''' <param name="form">a form that will be set</param>
    Public Shared Sub getNames(ByVal form As Form, ByVal language As String)

        Dim ht As Hashtable
        ht = ReadResource(form.Name, language)

        Dim ctrlList As Control.ControlCollection
        ctrlList = form.Controls

        ' One try wraps the whole loop, so an exception on one control skips every control after
        ' it.
        Try
            For Each ctrl As Control In ctrlList
                ' Types are matched by exact full name, so classes derived from Panel, GroupBox or
                ' TabControl are not searched.
                If (ctrl.GetType.ToString() = "System.Windows.Forms.Panel") Then
                    GetSubControls(ctrl.Controls, ht)
                ElseIf (ctrl.GetType.ToString() = "System.Windows.Forms.GroupBox") Then
                    GetSubControls(ctrl.Controls, ht)
                ElseIf (ctrl.GetType.ToString() = "System.Windows.Forms.TabControl") Then
                    GetSubControls(ctrl.Controls, ht)
                End If
                'Set controls text according to hashtable that load from AppResource_*.xml
                If ht.Contains(ctrl.Name) Then
                    ' A container's own text is set after its children, and only when the resource
                    ' has an entry for its name.
                    ctrl.Text = indexHtValue(ht, ctrl.Name)
                End If

            Next
        Catch ex As Exception
            Console.WriteLine(ex.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Scans entries one by one and returns Nothing when no key matches. The key is compared as
    ''' Object against a String.
    ''' </summary>
    Public Shared Function indexHtValue(ByVal ht As Hashtable, ByVal key As String) As String
        Dim de As DictionaryEntry
        For Each de In ht
            If de.Key = key Then
                Return de.Value
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Sets the language for the text of the sub controls in GroupBox.
    ''' </summary>
    Private Shared Sub GetSubControls(ByVal controls As Control.ControlCollection, ByVal Htable As Hashtable) ' This Function is Added To Get The Controls With in Contorls ( Groupbox or panel ) 

        For Each ctrl As Control In controls

            If ctrl.GetType.ToString() = "System.Windows.Forms.Panel" Then
                GetSubControls(ctrl.Controls, Htable)
            ElseIf ctrl.GetType.ToString() = "System.Windows.Forms.GroupBox" Then
                GetSubControls(ctrl.Controls, Htable)
            ElseIf ctrl.GetType.ToString() = "System.Windows.Forms.TabPage" Then
                GetSubControls(ctrl.Controls, Htable)
            ElseIf ctrl.GetType.ToString() = "System.Windows.Forms.TabControl" Then
                GetSubControls(ctrl.Controls, Htable)
            End If

            If Htable.Contains(ctrl.Name) Then
                ctrl.Text = indexHtValue(Htable, ctrl.Name)
            End If

        Next

    End Sub
End Class
