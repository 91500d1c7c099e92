Imports System
Imports System.IO
Imports System.IO.Compression
Imports System.Windows.Forms
Imports System.Text
Imports System.Xml


Public Class OdtToText
  
  Private odtFile As String = "" 'fichier odt
  ''' <summary>
  ''' Name of the zip entry that holds the document body XML.
  ''' </summary>
  Private odtFileLocation As String = "content.xml" 'emplacement odtFile


#Region "Méthodes privées"

    Private Function ReadDocumentXml() As String
        Dim doc = New XmlDocument()
        Dim sb = New StringBuilder()
        Try
            Dim odtStream = New FileStream(odtFile, FileMode.Open)
            Dim Archive As ZipArchive = New ZipArchive(odtStream, ZipArchiveMode.Read)
            Dim docEntry As ZipArchiveEntry = Archive.GetEntry(odtFileLocation)
            Dim docEntryStream = New StreamReader(docEntry.Open())
            doc.PreserveWhitespace = False
            doc.Load(docEntryStream)
            docEntryStream.Close()
            ' Only the first office:text element is used. If none exists, the index throws, and
            ' the catch below returns empty text.
            Dim bodyRoot As XmlNodeList = doc.DocumentElement.GetElementsByTagName("office:text")
            bodyRoot = bodyRoot(0).ChildNodes
            sb.Append(ReadNode(bodyRoot))
            odtStream.Close()
        Catch ex As Exception
            MsgBox("Problèmes lors de la lecture du fichier")
        End Try
        Return sb.ToString()
    End Function

  'lecture des nodes
  Private Function ReadNode(nodeliste As XmlNodeList) As String
    Dim text As New StringBuilder
    Dim nodes As XmlNodeList
    For Each node As XmlNode In nodeliste
      ' Text and other non-element nodes at this level are skipped; paragraph text comes from
      ' its children below.
      If node.NodeType = XmlNodeType.Element Then
        ' Matching on the local name ignores the text: namespace prefix.
        Select Case node.LocalName
          Case "p", "h" 'paragraphe, titre
            nodes = node.ChildNodes
            If nodes.Count <> 0 Then
              For Each n As XmlNode In nodes
                ' Children are flattened: a text node or span contributes its whole InnerText. For
                ' example, <text:p>Hi<text:s/>there</text:p> gives "Hi there".
                Select Case n.LocalName
                  Case "line-break" : text.Append(Environment.NewLine)
                  Case "s" : text.Append(" ")
                  Case "tab" : text.Append(vbTab)
                  Case "a" : text.Append(n.InnerText.TrimEnd)
                  Case Else : text.Append(n.InnerText)
                End Select
              Next
            End If
            ' Every paragraph or heading ends its line, so an empty paragraph becomes a blank
            ' line.
            text.Append(Environment.NewLine)
          Case Else
            ' Lists, sections, tables and other containers are searched recursively, so paragraphs
            ' nested inside them still appear.
            nodeliste = node.ChildNodes
            text.Append(ReadNode(nodeliste))
        End Select
      End If
    Next
    Return text.ToString
  End Function

#End Region


#Region "Init et Run"

  Public Sub New(ByVal fileName As String)
    odtFile = fileName
  End Sub

  Public Function ExtractText() As String
    If String.IsNullOrEmpty(odtFile) Then Throw New Exception("Input file not specified.")
    Return ReadDocumentXml()
  End Function


#End Region


End Class
