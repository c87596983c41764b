Imports ElnetoShared.CYSUtil
Imports Outlook = Microsoft.Office.Interop.Outlook

Namespace Global.HideFaxNumber.HideFaxNumberShared

    ''' <summary>
    ''' Hides or shows the fax numbers, and e-mail 2 and 3, of one contact by the choices that the
    ''' property page saves in section "HideFaxNumber", with the defaults that UC1.LoadValues uses.
    ''' The main e-mail address is never touched.
    ''' </summary>
    Public Class HFN

        ''' <summary>
        ''' Prefix method: hiding puts the prefix before each included field that is not empty and
        ''' does not start with it yet; showing takes it off again. Hidden method: hiding moves each
        ''' included value into the contact's user property "Hidden" &amp; field and empties the
        ''' field; showing puts it back and deletes the property. emailPrefix, where not empty, is
        ''' used instead of the saved one. Returns 1 when the contact changed, else 0.
        ''' </summary>
        Public Shared Function ShowHideFaxOneContact(ByVal contact As Outlook.ContactItem, ByVal fShow As Boolean, ByVal faxPrefix As String, ByVal emailPrefix As String) As Integer
            If emailPrefix = "" Then emailPrefix = GetSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "EmailAddressPrefix", "Email@")
            Dim hiddenMethod As Boolean = GetSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "Method", "Prefix") = "Hidden"
            Dim changed As Boolean = False

            For Each field As String In {"BusinessFaxNumber", "HomeFaxNumber", "OtherFaxNumber", "Email2Address", "Email3Address"}
                Dim isEmail As Boolean = field.StartsWith("Email")
                ' IncludeBusinessFax ... IncludeOtherFax are on by default, IncludeEmail2 and 3 off.
                Dim includeKey As String = "Include" & field.Replace("Number", "").Replace("Address", "")
                If CInt(GetSetting(YSUtil_GetAppTitle(), "HideFaxNumber", includeKey, If(isEmail, "0", "1"))) = 0 Then Continue For

                Dim value As String = CallByName(contact, field, CallType.Get)
                If hiddenMethod Then
                    Dim hiddenValue As Outlook.UserProperty = contact.UserProperties.Find("Hidden" & field)
                    If fShow Then
                        If hiddenValue IsNot Nothing Then
                            CallByName(contact, field, CallType.Let, hiddenValue.Value)
                            hiddenValue.Delete()
                            changed = True
                        End If
                    ElseIf value <> "" Then
                        If hiddenValue Is Nothing Then hiddenValue = contact.UserProperties.Add("Hidden" & field, Outlook.OlUserPropertyType.olText)
                        hiddenValue.Value = value
                        CallByName(contact, field, CallType.Let, "")
                        changed = True
                    End If
                Else
                    Dim prefix As String = If(isEmail, emailPrefix, faxPrefix)
                    Dim newValue As String = value
                    If fShow Then
                        If prefix <> "" AndAlso value.StartsWith(prefix) Then newValue = value.Substring(prefix.Length)
                    ElseIf value <> "" AndAlso Not value.StartsWith(prefix) Then
                        newValue = prefix & value
                    End If
                    If newValue <> value Then
                        CallByName(contact, field, CallType.Let, newValue)
                        changed = True
                    End If
                End If
            Next

            Return If(changed, 1, 0)
        End Function

    End Class

End Namespace
