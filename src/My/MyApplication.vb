' Prepares shared state when the application starts. It records the assembly version, copies the
' saved fonts and language into Others, and falls back to E_LANG when the chosen language's folder
' is missing. It then loads the message, item and combobox XML documents and fills the message
' table from the messages document. Next it loads the embedded adjustment tables into AdjModule.
' The order matters: SetXMLFileName sets the paths loadXmlFile reads, and SetXMLMessage reads the
' document loadXmlFile filled.
Imports System.Xml

Namespace My
    Partial Friend Class MyApplication

        ''' <summary>
        ''' Created once by loadXmlFile and then reloaded in place; SetXMLMessage skips its work
        ''' while this is still Nothing.
        ''' </summary>
        Dim xmlMessagesDoc As XmlDocument
        Private m_xmlMessagesFileName As String = ""
        Private m_xmlItemsFileName As String = ""
        Private m_xmlComboboxFileName As String = ""

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            AdjModule.ver = System.Reflection.Assembly.GetExecutingAssembly().GetName.Version
            Others.CONSTVER += AdjModule.ver.ToString.Substring(0, AdjModule.ver.ToString.Length - 2)

            Others.m_newFont = My.Settings.Font
            Others.m_Language = My.Settings.Language
            Others.m_prtNewFont = My.Settings.prtFont

            ' The folder checked is CONSTPATH joined directly to the language name. When it is
            ' missing, both the running value and the saved setting become E_LANG.
            If System.IO.Directory.Exists(Others.CONSTPATH & Others.m_Language) = False Then
                Others.m_Language = Others.E_LANG
                My.Settings.Language = Others.E_LANG
            End If

            SetXMLFileName(Others.m_Language)
            loadXmlFile()
            SetXMLMessage()

            loadAdjXmlFile()

            ' Finding more than one process with this name means another copy is running; End
            ' stops this one. The check runs after loading, so the message lookup has its text.
            If Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length > 1 Then
                MessageOutPut(Others.GetXMLMessage("DiagnosticsProcess"), 3)
                End
            End If

        End Sub

        Private Sub MyApplication_Shutdown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shutdown

        End Sub

        Private Sub SetXMLFileName(ByVal mLanguages As String)
            Try
                ' Combined for the system's separator, as the help page's path is.
                m_xmlMessagesFileName = System.IO.Path.Combine(mLanguages, "Messages.XML")
                ' Each path is relative to the language name alone, so it resolves against the
                ' current directory rather than CONSTPATH.
                m_xmlItemsFileName = System.IO.Path.Combine(mLanguages, "Itemes.XML") '   相対パスのためにEXE直下に存在する必要がある
                m_xmlComboboxFileName = System.IO.Path.Combine(mLanguages, "ComboboxGroup.XML")

            Catch ex As Exception
                MessageOutPut(ex.Message, 3)
            End Try
        End Sub

        Private Sub SetXMLMessage()
            Try
                If xmlMessagesDoc IsNot Nothing Then
                    ' Takes every setting element at any depth as a name and value pair.
                    ' Hashtable.Add throws on a name already present, and the catch then skips all
                    ' remaining entries.
                    For Each objNode As XmlNode In xmlMessagesDoc.SelectNodes("//setting")
                        Dim objElem As XmlElement = DirectCast(objNode, XmlElement)
                        Dim name As String = objElem.GetAttribute("name")
                        Dim value As String = objElem.GetAttribute("value")
                        Others.m_MessageHashtable.Add(name, value)
                    Next
                End If
            Catch ex As Exception
                MessageOutPut(ex.Message, 3)
            End Try
        End Sub

        Private Sub loadXmlFile()
            Try
                If xmlMessagesDoc Is Nothing Then
                    xmlMessagesDoc = New XmlDocument()
                End If
                ' Load and LoadXml replace any content already in the document. A file of the
                ' chosen language's folder is read when there is one, else the built-in text.
                If System.IO.File.Exists(m_xmlMessagesFileName) Then xmlMessagesDoc.Load(m_xmlMessagesFileName) Else xmlMessagesDoc.LoadXml(My.Resources.Messages)

                If Others.xmlItemsDoc Is Nothing Then
                    Others.xmlItemsDoc = New XmlDocument()
                End If
                If System.IO.File.Exists(m_xmlItemsFileName) Then Others.xmlItemsDoc.Load(m_xmlItemsFileName) Else Others.xmlItemsDoc.LoadXml(My.Resources.Itemes)

                If Others.xmlComboboxDoc Is Nothing Then
                    Others.xmlComboboxDoc = New XmlDocument()
                End If
                If System.IO.File.Exists(m_xmlComboboxFileName) Then Others.xmlComboboxDoc.Load(m_xmlComboboxFileName) Else Others.xmlComboboxDoc.LoadXml(My.Resources.ComboboxGroup)
            Catch ex As Exception
                MessageOutPut(ex.Message, 3)
            End Try
        End Sub

        Private Sub loadAdjXmlFile()

            ' Each table below comes from an embedded resource with an inferred schema, and only
            ' the first table of each DataSet is kept. A failure stops the loads after it, leaving
            ' those AdjModule tables unset.
            Dim xmlSettingsDS As New DataSet
            Dim xmlAdjusDS As New DataSet
            Dim tempAdjusDS As New DataSet
            Dim xmlTestDS As New DataSet
            Dim xmlAdjDoDS As New DataSet
            Dim xmlAdjDiDS As New DataSet

            Try
                Dim spacStream As New System.IO.StringReader(My.Resources.Spac)
                xmlSettingsDS.ReadXml(spacStream, XmlReadMode.InferSchema)

                AdjModule.m_SpecTable = xmlSettingsDS.Tables(0)

                Dim adjStream As New System.IO.StringReader(My.Resources.init)
                xmlAdjusDS.ReadXml(adjStream, XmlReadMode.InferSchema)

                AdjModule.m_InitTable = xmlAdjusDS.Tables(0)

                Dim tempstream As New System.IO.StringReader(My.Resources.Adjustment)
                tempAdjusDS.ReadXml(tempstream, XmlReadMode.InferSchema)
                AdjModule.m_AdjTable = tempAdjusDS.Tables(0)

                Dim tstStream As New System.IO.StringReader(My.Resources.Test)
                xmlTestDS.ReadXml(tstStream, XmlReadMode.InferSchema)

                AdjModule.m_TestTable = xmlTestDS.Tables(0)

                Dim teststream As New System.IO.StringReader(My.Resources.DoXML)
                xmlAdjDoDS.ReadXml(teststream, XmlReadMode.InferSchema)

                AdjModule.m_DoTable = xmlAdjDoDS.Tables(0)

                Dim DiStream As New System.IO.StringReader(My.Resources.Di)
                xmlAdjDiDS.ReadXml(DiStream, XmlReadMode.InferSchema)

                AdjModule.m_DiTable = xmlAdjDiDS.Tables(0)
            Catch ex As Exception
                MessageOutPut(ex.Message, 3)
            End Try
        End Sub

        ''' <summary>
        ''' mFlag 1 only logs; 2 and 3 log and show a critical box; any other value shows an
        ''' information box without logging. The box title comes from the FormTitle message.
        ''' </summary>
        Private Sub MessageOutPut(ByVal msg As String, ByVal mFlag As Integer)
            Select Case mFlag
                Case 1
                    Call Others.LogWrite(msg)
                Case 2
                    Call Others.LogWrite(msg)
                    MsgBox(msg, MsgBoxStyle.Critical, Others.GetXMLMessage("FormTitle"))
                Case 3
                    Call Others.LogWrite(msg)
                    MsgBox(msg, MsgBoxStyle.Critical, Others.GetXMLMessage("FormTitle"))
                Case Else
                    MsgBox(msg, MsgBoxStyle.Information, Others.GetXMLMessage("FormTitle"))
            End Select
        End Sub

    End Class
End Namespace
