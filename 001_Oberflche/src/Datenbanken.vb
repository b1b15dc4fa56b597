' Builds qualified names by joining a DBN_ base name with an optional field after a dot, swaps
' fixed placeholder tokens in SQL text for caller-supplied names, and resolves program-side table
' keys through module-level DataViews. The SQL_filter functions only do text replacement, so
' callers typically pass strings like those the X_ functions return. Each lookup sets RowFilter on
' its shared view and leaves it set, so later users of that view see the last filter. A lookup
' that does not find exactly one row shows a message and ends the whole application.
Option Strict Off
Option Explicit On 

Partial Module Datenbanken
    ''' <summary>
    ''' An empty tf yields the bare base name; otherwise the result is base &amp; "." &amp; tf, so
    ''' tf "ID" gives base.ID. Because Nothing = "" is True in Visual Basic, Nothing also yields the
    ''' bare name.
    ''' </summary>
    Public Function X_MR_SWK_Komb_A(ByVal tf As String) As String
        If tf = "" Then
            Return DBN_MR_SWK
        Else
            Return DBN_MR_SWK & "." & tf
        End If
    End Function

    Public Function X_messrohre_A(ByVal tf As String) As String
        If tf = "" Then
            Return DBN_messrohre

        Else
            Return DBN_messrohre & "." & tf
        End If
    End Function
    Public Function X_SWK_A(ByVal tf As String) As String
        If tf = "" Then
            Return DBN_SWK
        Else
            Return DBN_SWK & "." & tf
        End If

    End Function
    Public Function X_werkstoff_A(ByVal tf As String) As String
        If tf = "" Then
            Return DBN_Werkstoff
        Else
            Return DBN_Werkstoff & "." & tf
        End If
    End Function
    ''' <summary>
    ''' The "_1" suffix goes before the dot, so tf "Name" gives base_1.Name; the two functions below
    ''' follow the same pattern.
    ''' </summary>
    Public Function X_werkstoff_A_1(ByVal tf As String) As String
        If tf = "" Then
            Return DBN_Werkstoff & "_1"
        Else
            Return DBN_Werkstoff & "_1" & "." & tf
        End If


    End Function
    Public Function X_Modell_MC_Tab_1_A(ByVal tf As String) As String
        If tf = "" Then
            Return DBN_Modell_MC_TAB1 & "_1"
        Else
            Return DBN_Modell_MC_TAB1 & "_1" & "." & tf
        End If


    End Function

    Public Function X_Messr_typ_A(ByVal tf As String) As String
        If tf = "" Then
            Return DBN_messr_typ & "_1"
        Else
            Return DBN_messr_typ & "_1" & "." & tf
        End If


    End Function


    ''' <summary>
    ''' Each nonempty argument replaces every occurrence of its fixed, case-sensitive token, and an
    ''' empty argument leaves that token in the SQL. The replacements run in sequence on one buffer,
    ''' so a replacement text that itself contains a later token would be replaced again.
    ''' </summary>
    Public Function SQL_filter_MC(ByVal SQL_in As String, ByVal MR_SWK As String, ByVal SWK As String, ByVal Messrohre As String, ByVal Werkstoff As String, ByVal Modell As String, ByVal Messr_typ As String) As String
        Dim oss As System.Text.StringBuilder = New System.Text.StringBuilder

        oss.Append(SQL_in)
        If Modell <> "" Then oss.Replace("Modell_MC_Tab_1_A", Modell)
        If MR_SWK <> "" Then oss.Replace("MR_SWK_Komb_A", MR_SWK)
        If SWK <> "" Then oss.Replace("SWK_A", SWK)
        If Messrohre <> "" Then oss.Replace("Messrohre_A", Messrohre)
        If Werkstoff <> "" Then oss.Replace("Werkstoff_A", Werkstoff)
        If Messr_typ <> "" Then oss.Replace("Messr_Typ_A", Messr_typ)

        Return oss.ToString
    End Function
    ''' <summary>
    ''' Works like SQL_filter_MC, except that the model token is Modell_KD_Tab_1_A.
    ''' </summary>
    Public Function SQL_filter_KD(ByVal SQL_in As String, ByVal MR_SWK As String, ByVal SWK As String, ByVal Messrohre As String, ByVal Werkstoff As String, ByVal Modell As String, ByVal Messr_typ As String) As String
        Dim oss As System.Text.StringBuilder = New System.Text.StringBuilder

        oss.Append(SQL_in)
        If Modell <> "" Then oss.Replace("Modell_KD_Tab_1_A", Modell)
        If MR_SWK <> "" Then oss.Replace("MR_SWK_Komb_A", MR_SWK)
        If SWK <> "" Then oss.Replace("SWK_A", SWK)
        If Messrohre <> "" Then oss.Replace("Messrohre_A", Messrohre)
        If Werkstoff <> "" Then oss.Replace("Werkstoff_A", Werkstoff)
        If Messr_typ <> "" Then oss.Replace("Messr_Typ_A", Messr_typ)

        Return oss.ToString
    End Function

    ''' <summary>
    ''' Works like SQL_filter_MC, except that the model token is Modell_GR_A.
    ''' </summary>
    Public Function SQL_filter_GR(ByVal SQL_in As String, ByVal MR_SWK As String, ByVal SWK As String, ByVal Messrohre As String, ByVal Werkstoff As String, ByVal Modell As String, ByVal Messr_typ As String) As String
        Dim oss As System.Text.StringBuilder = New System.Text.StringBuilder

        oss.Append(SQL_in)
        If Modell <> "" Then oss.Replace("Modell_GR_A", Modell)
        If MR_SWK <> "" Then oss.Replace("MR_SWK_Komb_A", MR_SWK)
        If SWK <> "" Then oss.Replace("SWK_A", SWK)
        If Messrohre <> "" Then oss.Replace("Messrohre_A", Messrohre)
        If Werkstoff <> "" Then oss.Replace("Werkstoff_A", Werkstoff)
        If Messr_typ <> "" Then oss.Replace("Messr_Typ_A", Messr_typ)
        Return oss.ToString
    End Function


  
    Public Function Look_TAB_Fenberix_Bez(ByVal Tabellen_Name As String) As String

        ' The name is embedded between single quotes in the filter expression, and that filter
        ' stays on the view after the call.
        Dataview_FENBERIX_TAB_Bez.RowFilter = "Tab_Bez_Prog='" & Tabellen_Name & "'"
        ' Exactly one row must match; zero matches and several matches are both treated as
        ' missing.
        If Dataview_FENBERIX_TAB_Bez.Count = 1 Then
            ' Under Option Strict Off, the column value is converted to String at run time.
            Return Dataview_FENBERIX_TAB_Bez.Item(0).Row("Tab_Bez_Ind")
        Else
            MsgBox("Look_TAB_Fenberix_Bez:" & Tabellen_Name & " missing")
            ' The End statement below terminates the application, so this empty result never
            ' reaches a caller.
            Look_TAB_Fenberix_Bez = ""
            End
        End If

    End Function

    Public Function Look_TAB_Bez(ByVal Tabellen_Name As String) As String

        ' Dataview_TAB_BEZ is also filtered by Look_TAB_ID, so each call replaces the filter the
        ' other one left.
        Dataview_TAB_BEZ.RowFilter = "Tab_Bez_Prog='" & Tabellen_Name & "'"

        If Dataview_TAB_BEZ.Count = 1 Then
            Return Dataview_TAB_BEZ.Item(0).Row("Tab_Bez_Ind")
        Else
            MsgBox("Tab:" & Tabellen_Name & " missing")
            Look_TAB_Bez = ""
            End
        End If

    End Function
    Public Function Look_TAB_Bez_einh(ByVal Tabellen_Name As String) As String

        Dataview_Tab_Bez_Einh.RowFilter = "Tab_Bez_Prog='" & Tabellen_Name & "'"

        If Dataview_Tab_Bez_Einh.Count = 1 Then
            Return Dataview_Tab_Bez_Einh.Item(0).Row("Tab_Bez_Ind")
        Else
            MsgBox("Tab Einh:" & Tabellen_Name & " missing")
            Look_TAB_Bez_einh = ""
            End
        End If

    End Function
    Public Function Look_TAB_Bez_Mess(ByVal Tabellen_Name As String) As String

        Dataview_TAB_BEZ_Mess.RowFilter = "Tab_Bez_Prog='" & Tabellen_Name & "'"

        If Dataview_TAB_BEZ_Mess.Count = 1 Then
            Return Dataview_TAB_BEZ_Mess.Item(0).Row("Tab_Bez_Ind")
        Else
            ' This message uses the same "Tab Einh:" prefix as Look_TAB_Bez_einh, so its text
            ' alone does not say which view lacked the name.
            MsgBox("Tab Einh:" & Tabellen_Name & " missing")
            Look_TAB_Bez_Mess = ""
            End
        End If

    End Function
    ''' <summary>
    ''' Reads the ID column instead of Tab_Bez_Ind from the same view as Look_TAB_Bez. The 0 below
    ''' is never returned, because End follows it.
    ''' </summary>
    Public Function Look_TAB_ID(ByVal Tabellen_Name As String) As Integer

        Dataview_TAB_BEZ.RowFilter = "Tab_Bez_Prog='" & Tabellen_Name & "'"
        If Dataview_TAB_BEZ.Count = 1 Then
            Return Dataview_TAB_BEZ.Item(0).Row("ID")
        Else
            MsgBox("Tab ID:" & Tabellen_Name & " missing")
            Look_TAB_ID = 0
            End
        End If

    End Function


End Module
