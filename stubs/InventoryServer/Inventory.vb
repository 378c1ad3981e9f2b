' Stand-in for the inventory server (not available here): its users, compounds and containers,
' held in memory, and the operations that the add-in calls on them.

Public Class Compound
    Public Property Id As Integer
    Public Property SubstanceName As String
    Public Property Cas As String
    Public Property AcxId As String
    Public Property [Structure] As String
End Class

Public Class Container
    Public Property Id As Integer
    Public Property Barcode As String
    Public Property CompoundId As Integer
    ''' <summary>The container's fields by name, compared without regard to case.</summary>
    Public ReadOnly Property Fields As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
End Class

Public Class Inventory
    Public Const BadUser As String = "Invalid user name, password or ticket."

    Private ReadOnly mUsers As New List(Of String())
    Public ReadOnly Property Compounds As New List(Of Compound)
    Public ReadOnly Property Containers As New List(Of Container)

    ''' <summary>Seeds users and compounds from the data file.</summary>
    Public Sub New(ByVal dataFile As String)
        Dim doc As New XmlDocument
        doc.Load(dataFile)
        For Each user As XmlElement In doc.SelectNodes("/inventory/user")
            mUsers.Add({user.GetAttribute("name"), user.GetAttribute("password"), user.GetAttribute("ticket")})
        Next
        For Each c As XmlElement In doc.SelectNodes("/inventory/compound")
            Compounds.Add(New Compound With {.Id = CInt(c.GetAttribute("id")), .SubstanceName = c.GetAttribute("substance_name"),
                          .Cas = c.GetAttribute("cas"), .AcxId = c.GetAttribute("acx_id"), .Structure = c.GetAttribute("structure")})
        Next
    End Sub

    ''' <summary>True for a known ticket, or a known user name and password compared without regard to case.</summary>
    Public Function IsUser(ByVal userName As String, ByVal password As String, ByVal ticket As String) As Boolean
        If Not String.IsNullOrEmpty(ticket) Then Return mUsers.Any(Function(u) u(2) = ticket)
        Return mUsers.Any(Function(u) String.Equals(u(0), userName, StringComparison.OrdinalIgnoreCase) AndAlso
                                      String.Equals(u(1), password, StringComparison.OrdinalIgnoreCase))
    End Function

    ''' <summary>Splits name=value pairs joined by "&amp;&amp;"; with IsAmpersandEscaped=true, "\&amp;" stands for "&amp;".</summary>
    Public Shared Function ParseFields(ByVal fieldValues As String) As Dictionary(Of String, String)
        Dim fields As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each pair As String In fieldValues.Split({"&&"}, StringSplitOptions.RemoveEmptyEntries)
            Dim at As Integer = pair.IndexOf("="c)
            If at > 0 Then fields(pair.Substring(0, at).Trim()) = pair.Substring(at + 1)
        Next
        If fields.ContainsKey("IsAmpersandEscaped") AndAlso fields("IsAmpersandEscaped") = "true" Then
            For Each name As String In fields.Keys.ToList()
                fields(name) = fields(name).Replace("\&", "&")
            Next
        End If
        Return fields
    End Function

    ''' <summary>Creates a container from the fields and answers its barcode, or an error sentence.</summary>
    Public Function CreateContainer(ByVal fieldValues As String) As String
        SyncLock Me
            Dim fields As Dictionary(Of String, String) = ParseFields(fieldValues)
            Dim compoundText As String = Nothing
            If Not fields.TryGetValue("INV_CONTAINERS.COMPOUND_ID", compoundText) Then fields.TryGetValue("inv_containers.compound_ID_FK", compoundText)
            Dim compoundId As Integer
            If compoundText IsNot Nothing AndAlso Not (Integer.TryParse(compoundText, compoundId) AndAlso Compounds.Any(Function(c) c.Id = compoundId)) Then
                Return "Unknown compound id: " & compoundText
            End If
            Dim barcode As String = Nothing
            If Not fields.TryGetValue("inv_containers.barcode", barcode) OrElse barcode.Trim() = "" Then
                Dim number As Integer = 1000 + Containers.Count + 1
                Do While FindContainer("C" & number) IsNot Nothing
                    number += 1
                Loop
                barcode = "C" & number
            ElseIf FindContainer(barcode.Trim()) IsNot Nothing Then
                Return "Barcode already in use: " & barcode
            End If
            Dim container As New Container With {.Id = Containers.Count + 1, .Barcode = barcode.Trim(), .CompoundId = compoundId}
            For Each pair As KeyValuePair(Of String, String) In fields
                container.Fields(pair.Key) = pair.Value
            Next
            Containers.Add(container)
            Return container.Barcode
        End SyncLock
    End Function

    ''' <summary>Finds the container by its inv_containers.barcode field, changes the fields given and answers the barcode.</summary>
    Public Function UpdateContainer(ByVal fieldValues As String) As String
        SyncLock Me
            Dim fields As Dictionary(Of String, String) = ParseFields(fieldValues)
            Dim barcode As String = ""
            fields.TryGetValue("inv_containers.barcode", barcode)
            Dim container As Container = FindContainer(barcode.Trim())
            If container Is Nothing Then Return "Unknown container barcode: " & barcode
            For Each pair As KeyValuePair(Of String, String) In fields
                container.Fields(pair.Key) = pair.Value
            Next
            Return container.Barcode
        End SyncLock
    End Function

    Public Function FetchContainerId(ByVal barcode As String) As String
        SyncLock Me
            Dim container As Container = FindContainer(barcode)
            If container Is Nothing Then Return "Unknown container barcode: " & barcode
            Return CStr(container.Id)
        End SyncLock
    End Function

    Public Function FindContainer(ByVal barcode As String) As Container
        Return Containers.FirstOrDefault(Function(c) String.Equals(c.Barcode, barcode, StringComparison.OrdinalIgnoreCase))
    End Function

    ''' <summary>
    ''' The compounds that duplicate the one given: the same structure, or the same non-empty CAS,
    ''' ACX id or substance name, ignoring case. With none, the compound is added and is the answer.
    ''' </summary>
    Public Function SearchOrAddCompound(ByVal substanceName As String, ByVal cas As String, ByVal acxId As String, ByVal [structure] As String) As List(Of Compound)
        SyncLock Me
            Dim same As Func(Of String, String, Boolean) = Function(a, b) Not String.IsNullOrEmpty(a) AndAlso String.Equals(a, b, StringComparison.OrdinalIgnoreCase)
            Dim found As List(Of Compound) = Compounds.Where(Function(c) same([structure], c.Structure) OrElse same(cas, c.Cas) OrElse
                                                                     same(acxId, c.AcxId) OrElse same(substanceName, c.SubstanceName)).ToList()
            If found.Count = 0 Then
                Dim added As New Compound With {.Id = Compounds.Select(Function(c) c.Id).DefaultIfEmpty(0).Max() + 1, .SubstanceName = substanceName,
                                                .Cas = cas, .AcxId = acxId, .Structure = [structure]}
                Compounds.Add(added)
                found.Add(added)
            End If
            Return found
        End SyncLock
    End Function
End Class
