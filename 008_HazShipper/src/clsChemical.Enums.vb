' Holds the enumerations clsChemical uses for classification, radioactivity units, labels and
' packaging, plus three checks on the current chemical: whether its UNNum is one of four lithium
' battery numbers, whether its Special text lists a given provision, and whether the
' SpecialProvisions table links that provision to its ChemicalID. Option Compare Text makes the
' string comparisons here ignore case.
Option Compare Text

Imports CommonSystem
Imports CommonDBLayer
Imports VB = Microsoft.VisualBasic
Imports Haz_Shipment
Imports CyleNix

Partial Public Class clsChemical

    Public Enum OrganicTypeType
        DEF
        BC
    End Enum

    Public Enum InhalationToxicityTypeType
        None
        Vapour
        Mist
    End Enum

    Public Enum RadioTypeType
        TBq
        GBq
        MBq
        kBq
        Bq
        Ci
        mCi
    End Enum

    Public Enum RadioActiveLabelType
        ''' <summary>
        ''' Numbering starts at 1, so WhiteI = 1 through YellowIIIExclusive = 4, and 0 matches no
        ''' member.
        ''' </summary>
        WhiteI = 1
        YellowII
        YellowIII
        YellowIIIExclusive
    End Enum

    Public Enum RadioActivePackagingType
        All
        TypeA
        TypeB
        TypeC
    End Enum

    '**********************************************************************************************************************************************
    'Purpose:       Determined if the given chemical is one of the lithium batters,
    '               a method used to simplify the integration of Magnetic fields code
    '               since we need to ask the same question multiple times
    'Relevance:     May-13-2021
    '**********************************************************************************************************************************************
    Public Function IsLithiumBattery() As Boolean
        IsLithiumBattery = CBool(UNNum = "UN3090" Or UNNum = "UN3091" Or UNNum = "UN3480" Or UNNum = "UN3481")
    End Function

    Public Function IsSpecialProv(ByVal v_strSpecialProvision As String) As Boolean
        IsSpecialProv = False
        ' Special is matched as comma-separated text. With Special "A1,A12", "A1" matches through
        ' "A1," at position 1, while "A12" matches through the right-hand test on the last three
        ' characters.
        If InStr(Special, v_strSpecialProvision & ",", vbTextCompare) > 0 Or Special = v_strSpecialProvision Or Right$(Special, Len(v_strSpecialProvision)) = v_strSpecialProvision Then
            IsSpecialProv = True
        End If
    End Function

    Public Function IsSpecialProvUsed(v_strSpecialProvision As String) As Boolean
        Dim strSQL As String
        Dim objRecs As Arrayset = Nothing
        IsSpecialProvUsed = False

        strSQL = "SELECT RegulationID FROM SpecialProvisions WHERE ChemicalID = " & ChemicalID
        ' If the query cannot be opened, or it returns no rows, the result stays False.
        If Sys.objCommonDB.OpenArraySet(strSQL, objRecs) Then
            With objRecs
                If Not .IsEmptySet() Then
                    .MoveFirst()
                    Do Until .EOF
                        ' The loop stops at the first row whose RegulationID equals the provision,
                        ' compared without regard to case.
                        If v_strSpecialProvision = objRecs.DefField("RegulationID").Value Then
                            IsSpecialProvUsed = True
                            Exit Do
                        End If
                        .MoveNext()
                    Loop
                End If
            End With
        End If
    End Function

End Class
