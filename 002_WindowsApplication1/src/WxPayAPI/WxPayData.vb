Imports System.Collections.Generic
Imports System.Globalization
Imports System.Security.Cryptography
Imports System.Text
Imports System.Xml

Namespace WxPayAPI
''' <summary>
''' The named values of one WeChat Pay request or reply. The gateway speaks XML and the card API
''' speaks JSON; keys are kept in ASCII order, the order the signature is made in.
''' </summary>
Public Class WxPayData

    Private m_values As New SortedDictionary(Of String, Object)(StringComparer.Ordinal)

    Public Sub SetValue(key As String, value As Object)
        m_values(key) = value
    End Sub

    ''' <summary>Nothing when the key is not set.</summary>
    Public Function GetValue(key As String) As Object
        Dim value As Object = Nothing
        m_values.TryGetValue(key, value)
        Return value
    End Function

    Public Function IsSet(key As String) As Boolean
        Dim value As Object = Nothing
        Return m_values.TryGetValue(key, value) AndAlso value IsNot Nothing
    End Function

    ''' <summary>&lt;xml&gt;&lt;key&gt;value&lt;/key&gt;…&lt;/xml&gt;, text escaped.</summary>
    Public Function ToXml() As String
        If m_values.Count = 0 Then Throw New WxPayException("WxPayData数据为空!")
        Dim xml As New StringBuilder("<xml>")
        For Each pair As KeyValuePair(Of String, Object) In m_values
            If pair.Value Is Nothing Then Throw New WxPayException("WxPayData内部含有值为null的字段:" & pair.Key)
            xml.Append("<" & pair.Key & ">" & System.Security.SecurityElement.Escape(ValueText(pair.Value)) & "</" & pair.Key & ">")
        Next
        Return xml.Append("</xml>").ToString()
    End Function

    ''' <summary>Each child of the root element becomes a value (its text).</summary>
    Public Sub FromXml(xml As String)
        If String.IsNullOrEmpty(xml) Then Throw New WxPayException("将空的xml串转换为WxPayData不合法!")
        Dim doc As New XmlDocument()
        doc.LoadXml(xml)
        For Each node As XmlNode In doc.DocumentElement.ChildNodes
            If node.NodeType = XmlNodeType.Element Then m_values(node.Name) = node.InnerText
        Next
    End Sub

    Public Function ToJson() As String
        Return LitJson.JsonMapper.ToJson(m_values)
    End Function

    ''' <summary>Numbers, strings and booleans keep their type; a nested object or array is kept as
    ''' its JSON text, so it can be read with another FromJson.</summary>
    Public Sub FromJson(json As String)
        If String.IsNullOrEmpty(json) Then Throw New WxPayException("将空的json串转换为WxPayData不合法!")
        Dim jd As LitJson.JsonData = LitJson.JsonMapper.ToObject(json)
        For Each key As String In jd.Keys
            Dim item As LitJson.JsonData = jd(key)
            If item Is Nothing Then
                m_values(key) = Nothing
            ElseIf item.IsObject OrElse item.IsArray Then
                m_values(key) = item.ToJson()
            ElseIf item.IsString Then
                m_values(key) = CStr(item)
            ElseIf item.IsBoolean Then
                m_values(key) = CBool(item)
            ElseIf item.IsInt Then
                m_values(key) = CInt(item)
            ElseIf item.IsLong Then
                m_values(key) = CLng(item)
            Else
                m_values(key) = CDbl(item)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The gateway's signature: the set values but sign, as key=value joined by &amp; in key order,
    ''' then &amp;key= and the merchant key, MD5 in upper-case hex.
    ''' </summary>
    Public Function MakeSign() As String
        Dim text As New StringBuilder()
        For Each pair As KeyValuePair(Of String, Object) In m_values
            If pair.Key <> "sign" AndAlso pair.Value IsNot Nothing AndAlso ValueText(pair.Value) <> "" Then
                text.Append(pair.Key & "=" & ValueText(pair.Value) & "&")
            End If
        Next
        text.Append("key=" & WxPayConfig.KEY)
        Using md5 As MD5 = MD5.Create()
            Dim hash As New StringBuilder()
            For Each b As Byte In md5.ComputeHash(Encoding.UTF8.GetBytes(text.ToString()))
                hash.Append(b.ToString("X2"))
            Next
            Return hash.ToString()
        End Using
    End Function

    Private Shared Function ValueText(value As Object) As String
        Return Convert.ToString(value, CultureInfo.InvariantCulture)
    End Function

End Class
End Namespace
