Imports System.Xml
Imports System.IO

''' <summary>
''' This class contains a setting category, a setting name and a setting value.
''' </summary>
''' <remarks></remarks>
Public Class DeviceAttribute
    Implements System.IEquatable(Of DeviceAttribute)

    Private _category As SettingsCategory
    Private _attributeName As String
    Private _attributeValue As String

    Public Property category() As SettingsCategory
        Get
            Return _category
        End Get
        Set(ByVal value As SettingsCategory)
            _category = value
        End Set
    End Property

    Public Property attributeName() As String
        Get
            Return _attributeName
        End Get
        Set(ByVal value As String)
            _attributeName = value
        End Set
    End Property

    Public Property attributeValue() As String
        Get
            Return _attributeValue
        End Get
        Set(ByVal value As String)
            _attributeValue = value
        End Set
    End Property

    Public Sub New(ByVal cat As SettingsCategory, ByVal attrName As String, ByVal attrVal As String)
        Me.category = cat
        Me.attributeName = attrName
        Me.attributeValue = attrVal
    End Sub

    Public Overloads Overrides Function Equals(ByVal obj As Object) As Boolean
        If obj Is Nothing Then
            Return False
        End If
        Dim objAsDeviceAttribute As DeviceAttribute = TryCast(obj, DeviceAttribute)
        If objAsDeviceAttribute Is Nothing Then
            Return False
        Else
            Return Equals(objAsDeviceAttribute)
        End If
    End Function

    Public Overloads Function Equals(ByVal other As DeviceAttribute) _
        As Boolean Implements IEquatable(Of DeviceAttribute).Equals
        If other Is Nothing Then
            Return False
        End If
        ' Equality compares only the category, so List methods such as Contains or Remove match
        ' any attribute of the same category whatever its name or value.
        Return (Me.category.Equals(other.category))
    End Function

End Class

''' <summary>
''' This class contains functions and variables for parsing and storing the xml file.
''' </summary>
''' <remarks></remarks>
Public Class APSINUnitFunctions
    Public Const xmlFileName As String = "HW_options_configuration.xml"
    Private xmlData As String = ""
    Private xmlFilePath As String
    Private isValidXML As Boolean
    Private deviceAttributeList As New List(Of DeviceAttribute)

    Public Delegate Sub InitialisationDelegate()
    Private initDel As InitialisationDelegate

    Public Sub New()
        ' The options file is expected in the user's temp folder.
        xmlFilePath = Path.GetTempPath & xmlFileName
    End Sub

    Public Sub Register(ByVal obj As InitialisationDelegate)
        ' Combine appends, so every registered handler runs, in registration order, on each
        ' invoke.
        initDel = CType([Delegate].Combine(initDel, obj), InitialisationDelegate)
    End Sub

    ''' <summary>
    ''' Searches through the arraylist to determine if there exists a device attribute with matching Category, attributeName and attributeValue = 1. Returns true if so.
    ''' This is used to check whether the OPT string returned by the instrument has the specified attribute.
    ''' </summary>
    ''' <param name="queryAttr"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function checkSupport(ByVal queryAttr As DeviceAttribute) As Boolean
        If deviceAttributeList.Count > 0 Then
            For Each attr In deviceAttributeList
                ' Only a value of exactly "1" counts as installed; any other value, including "0"
                ' or empty, does not.
                If attr.category = queryAttr.category And attr.attributeName = queryAttr.attributeName And attr.attributeValue = "1" Then
                    Return True
                End If
            Next
        End If
        Return False
    End Function

    ''' <summary>
    ''' Loops through the supplied list of DeviceAttributes and checks with checkSupport. Returns true if any one of the supplied attributes is supported.
    ''' </summary>
    ''' <param name="attrList"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function checkAnyAttrSupported(ByVal attrList As List(Of DeviceAttribute)) As Boolean
        ' An empty list gives False.
        For Each attr In attrList
            If checkSupport(attr) Then
                Return True
            End If
        Next
        Return False
    End Function

    Public Function xmlBinaryDataCallback(ByVal result As ViStatus) As Boolean
        Using streamReader As New StreamReader(xmlFilePath)
            xmlData = streamReader.ReadToEnd
        End Using
        ' An empty file keeps the attributes from an earlier read and still reports them as valid.
        isValidXML = False
        If xmlData.Length > 0 Then
            isValidXML = processXMl()
        Else
            ' No update from the file, but it may be that the information has already been stored in the deviceAttributeList
            If deviceAttributeList.Count > 0 Then
                isValidXML = True
            End If
        End If
        ' Requires at least one Register call beforehand, since initDel starts as Nothing.
        initDel.Invoke()
        Return isValidXML
    End Function

    ''' <summary>
    ''' Breaks down the xml string into a manageable form. Returns true if successful.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function processXMl() As Boolean
        Dim processXmlSucceed As Boolean = True
        Dim xmlDoc As New XmlDocument
        ' Stops the parser from resolving external resources referenced by the file.
        xmlDoc.XmlResolver = Nothing
        ' The list is cleared before parsing, so a malformed file can leave it empty or partly
        ' filled while the configuration is reported invalid.
        clearAttributeList()
        Try
            xmlDoc.LoadXml(xmlData)
            Dim childNodes As XmlNodeList = xmlDoc.DocumentElement.SelectNodes("*")
            For Each xnode As XmlNode In childNodes
                ' Each attribute of a child element named after a category becomes one entry, e.g.
                ' DSG with OPT1="1" gives (DSG, OPT1, "1"); elements with other names are skipped.
                For Each xAttr As XmlAttribute In xnode.Attributes
                    Dim tempEnum As SettingsCategory
                    If [Enum].TryParse(xnode.Name, tempEnum) Then
                        Dim currentDeviceAttribute As New DeviceAttribute(CType([Enum].Parse(GetType(SettingsCategory), xnode.Name), SettingsCategory), xAttr.Name, xAttr.Value)
                        deviceAttributeList.Add(currentDeviceAttribute)
                    End If
                Next
            Next
        Catch XmlException As XmlException
            processXmlSucceed = False
        End Try
        Return processXmlSucceed
    End Function

    Public Function attrVal(ByVal attrCat As SettingsCategory, ByVal attrName As String) As String
        Dim returnVal As DeviceAttribute = Nothing

        Try
            ' The first match wins if a name repeats; an absent attribute returns "", the same as
            ' an empty value.
            If deviceAttributeList.Exists(Function(deviceAttribute) deviceAttribute.category = attrCat And deviceAttribute.attributeName = attrName) Then
                returnVal = deviceAttributeList.Find(Function(deviceAttribute) deviceAttribute.category = attrCat And deviceAttribute.attributeName = attrName)
            End If
            If Not IsNothing(returnVal) Then
                Return returnVal.attributeValue
            End If
        Catch NReferenceException As NullReferenceException
        End Try
        Return ""
    End Function

    Public Sub clearAttributeList()
        deviceAttributeList.Clear()
    End Sub

    Public Function isConfigurationValid() As Boolean
        Return isValidXML
    End Function
End Class
