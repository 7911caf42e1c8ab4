' Stand-in for the MadMilkman.Ini library, which no registry here serves: only the members that
' CryptoMarket calls. Reading and writing the file is handed to the ini-parser-netstandard package.
Public Class IniOptions
End Class

Public Class IniFile
    Private data As New IniParser.Model.IniData()

    ''' <summary>
    ''' The options are ignored in this stub, whereas MadMilkman.Ini reads and writes files
    ''' according to them (encoding, delimiters, comment characters and the like); here the file is
    ''' always read as UTF-8 and written as UTF-8 without a byte-order mark.
    ''' </summary>
    Public Sub New(options As IniOptions)
    End Sub

    Public ReadOnly Property Sections As IniSectionCollection
        Get
            Return New IniSectionCollection(data.Sections)
        End Get
    End Property

    Public Sub Load(path As String)
        data = New IniParser.FileIniDataParser().ReadFile(path, Text.Encoding.UTF8)
    End Sub

    Public Sub Save(path As String)
        Call New IniParser.FileIniDataParser().WriteFile(path, data, New Text.UTF8Encoding(False))
    End Sub
End Class

Public Class IniSectionCollection
    Private ReadOnly sections As IniParser.Model.SectionDataCollection

    Friend Sub New(sections As IniParser.Model.SectionDataCollection)
        Me.sections = sections
    End Sub

    ' Nothing when the file holds no section of that name.
    Default Public ReadOnly Property Item(name As String) As IniSection
        Get
            Dim section = sections.GetSectionData(name)
            Return If(section Is Nothing, Nothing, New IniSection(section))
        End Get
    End Property

    Public Function Add(name As String) As IniSection
        sections.AddSection(name)
        Return Item(name)
    End Function
End Class

Public Class IniSection
    Friend Sub New(section As IniParser.Model.SectionData)
        Keys = New IniKeyCollection(section.Keys)
        TrailingComment = New IniComment(section.TrailingComments)
    End Sub

    Public ReadOnly Property Keys As IniKeyCollection
    Public ReadOnly Property TrailingComment As IniComment
End Class

Public Class IniComment
    Private ReadOnly lines As List(Of String)

    Friend Sub New(lines As List(Of String))
        Me.lines = lines
    End Sub

    ' An empty text leaves no comment.
    Public WriteOnly Property Text As String
        Set(value As String)
            lines.Clear()
            If value <> "" Then lines.Add(value)
        End Set
    End Property
End Class

Public Class IniKeyCollection
    Private ReadOnly keys As IniParser.Model.KeyDataCollection

    Friend Sub New(keys As IniParser.Model.KeyDataCollection)
        Me.keys = keys
    End Sub

    ' Nothing when the section holds no key of that name.
    Default Public ReadOnly Property Item(name As String) As IniKey
        Get
            Dim key = keys.GetKeyData(name)
            Return If(key Is Nothing, Nothing, New IniKey(key))
        End Get
    End Property

    Public Function Add(name As String) As IniKey
        keys.AddKey(name)
        Return Item(name)
    End Function
End Class

Public Class IniKey
    Private ReadOnly key As IniParser.Model.KeyData

    Friend Sub New(key As IniParser.Model.KeyData)
        Me.key = key
    End Sub

    Public Property Value As String
        Get
            Return key.Value
        End Get
        Set(value As String)
            key.Value = value
        End Set
    End Property
End Class
