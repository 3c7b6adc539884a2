' Converts the text of one named child element of a settings category into a typed value, choosing
' the parser by the requested type. Parse failures are logged and counted through the ByRef
' counter instead of being thrown, so a caller can import many settings and check the total
' afterwards.
Imports System.Collections.Specialized
Imports System.ComponentModel
Imports System.Drawing
Imports System.Globalization
Imports System.IO
Imports System.Xml.Linq
Imports System.Xml.Serialization

Partial Public Class VELBENO_Settings

    ''' <summary>
    ''' Returns Nothing both for an unsupported type and for a failed parse; only a failure
    ''' increments counter.
    ''' </summary>
    Private Shared Function ImportSpecificSetting(ByVal category As XElement, ByVal XMLsettingName As String, ByVal MySettingType As Object, ByRef counter As Integer) As Object
        Try
            Select Case MySettingType
                Case GetType(System.String)
                    Return category.Element(XMLsettingName)?.Value

                Case GetType(System.Int32)
                    ' A missing element yields Nothing here, which makes Parse throw, so an absent
                    ' number is counted as a failure; the invariant culture keeps "1.5" readable
                    ' under any locale.
                    Return Integer.Parse(category.Element(XMLsettingName)?.Value, CultureInfo.InvariantCulture)

                Case GetType(System.Boolean)
                    Return Boolean.Parse(category.Element(XMLsettingName)?.Value)

                Case GetType(System.Double)
                    Return Double.Parse(category.Element(XMLsettingName)?.Value, CultureInfo.InvariantCulture)

                Case GetType(System.Drawing.Color)
                    Return System.Drawing.ColorTranslator.FromHtml(category.Element(XMLsettingName)?.Value)

                Case GetType(System.Drawing.Font)
                    Dim converter As New System.Drawing.FontConverter()
                    Return DirectCast(converter.ConvertFromInvariantString(category.Element(XMLsettingName)?.Value), System.Drawing.Font)

                Case GetType(System.Collections.Specialized.StringCollection)
                    Dim element = category.Element(XMLsettingName)
                    ' An absent or childless element gives an empty collection rather than
                    ' Nothing.
                    If (element Is Nothing) OrElse (Not element.HasElements) Then
                        Return New System.Collections.Specialized.StringCollection()
                    Else
                        ' Deserialize the strings into a list
                        Dim serializer As New XmlSerializer(GetType(String()))
                        ' The XmlSerializer for String() expects the first child to be an
                        ' ArrayOfString element holding string items.
                        Using reader As New StringReader(element.Elements.First.ToString())
                            Dim deserialized As String() = DirectCast(serializer.Deserialize(reader), String())

                            Dim collection As New System.Collections.Specialized.StringCollection()
                            If deserialized IsNot Nothing Then
                                collection.AddRange(deserialized)
                            End If
                            Return collection
                        End Using
                    End If

            End Select
        Catch ex As Exception
            Log.Trace("Issue with " & XMLsettingName & " setting import" &
                      " - reason: " & ex.Message & "|" & ex.HResult & "|" & ex.StackTrace)
            counter += 1
            Return Nothing
        End Try
        ' Reached only when no Case matches MySettingType.
        Return Nothing
    End Function

End Class
