Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>
    ''' The command prompts, messages and symbol names of the pattern editor (My Project\Resources.resx).
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("ZendaTia.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property str101() As String
            Get
                Return ResourceManager.GetString("str101")
            End Get
        End Property

        Friend ReadOnly Property str102() As String
            Get
                Return ResourceManager.GetString("str102")
            End Get
        End Property

        Friend ReadOnly Property str103() As String
            Get
                Return ResourceManager.GetString("str103")
            End Get
        End Property

        Friend ReadOnly Property str104() As String
            Get
                Return ResourceManager.GetString("str104")
            End Get
        End Property

        Friend ReadOnly Property str106() As String
            Get
                Return ResourceManager.GetString("str106")
            End Get
        End Property

        Friend ReadOnly Property str108() As String
            Get
                Return ResourceManager.GetString("str108")
            End Get
        End Property

        Friend ReadOnly Property str120() As String
            Get
                Return ResourceManager.GetString("str120")
            End Get
        End Property

        Friend ReadOnly Property str121() As String
            Get
                Return ResourceManager.GetString("str121")
            End Get
        End Property

        Friend ReadOnly Property str122() As String
            Get
                Return ResourceManager.GetString("str122")
            End Get
        End Property

        Friend ReadOnly Property str200() As String
            Get
                Return ResourceManager.GetString("str200")
            End Get
        End Property

        Friend ReadOnly Property str201() As String
            Get
                Return ResourceManager.GetString("str201")
            End Get
        End Property

        Friend ReadOnly Property str202() As String
            Get
                Return ResourceManager.GetString("str202")
            End Get
        End Property

        Friend ReadOnly Property str310() As String
            Get
                Return ResourceManager.GetString("str310")
            End Get
        End Property

        Friend ReadOnly Property str311() As String
            Get
                Return ResourceManager.GetString("str311")
            End Get
        End Property

        Friend ReadOnly Property str315() As String
            Get
                Return ResourceManager.GetString("str315")
            End Get
        End Property

        Friend ReadOnly Property str316() As String
            Get
                Return ResourceManager.GetString("str316")
            End Get
        End Property

        Friend ReadOnly Property str320() As String
            Get
                Return ResourceManager.GetString("str320")
            End Get
        End Property

        Friend ReadOnly Property str321() As String
            Get
                Return ResourceManager.GetString("str321")
            End Get
        End Property

        Friend ReadOnly Property str322() As String
            Get
                Return ResourceManager.GetString("str322")
            End Get
        End Property

        Friend ReadOnly Property str323() As String
            Get
                Return ResourceManager.GetString("str323")
            End Get
        End Property

        Friend ReadOnly Property str330() As String
            Get
                Return ResourceManager.GetString("str330")
            End Get
        End Property

        Friend ReadOnly Property str331() As String
            Get
                Return ResourceManager.GetString("str331")
            End Get
        End Property

        Friend ReadOnly Property str332() As String
            Get
                Return ResourceManager.GetString("str332")
            End Get
        End Property

        Friend ReadOnly Property str400() As String
            Get
                Return ResourceManager.GetString("str400")
            End Get
        End Property

        Friend ReadOnly Property str401() As String
            Get
                Return ResourceManager.GetString("str401")
            End Get
        End Property

        Friend ReadOnly Property str402() As String
            Get
                Return ResourceManager.GetString("str402")
            End Get
        End Property

        Friend ReadOnly Property str403() As String
            Get
                Return ResourceManager.GetString("str403")
            End Get
        End Property

        Friend ReadOnly Property str404() As String
            Get
                Return ResourceManager.GetString("str404")
            End Get
        End Property

        Friend ReadOnly Property str405() As String
            Get
                Return ResourceManager.GetString("str405")
            End Get
        End Property

        Friend ReadOnly Property str406() As String
            Get
                Return ResourceManager.GetString("str406")
            End Get
        End Property

        Friend ReadOnly Property str407() As String
            Get
                Return ResourceManager.GetString("str407")
            End Get
        End Property

        Friend ReadOnly Property str410() As String
            Get
                Return ResourceManager.GetString("str410")
            End Get
        End Property

        Friend ReadOnly Property str451() As String
            Get
                Return ResourceManager.GetString("str451")
            End Get
        End Property

        Friend ReadOnly Property str452() As String
            Get
                Return ResourceManager.GetString("str452")
            End Get
        End Property

        Friend ReadOnly Property str453() As String
            Get
                Return ResourceManager.GetString("str453")
            End Get
        End Property

        Friend ReadOnly Property str454() As String
            Get
                Return ResourceManager.GetString("str454")
            End Get
        End Property

        Friend ReadOnly Property str500() As String
            Get
                Return ResourceManager.GetString("str500")
            End Get
        End Property

        Friend ReadOnly Property str501() As String
            Get
                Return ResourceManager.GetString("str501")
            End Get
        End Property

        Friend ReadOnly Property str700() As String
            Get
                Return ResourceManager.GetString("str700")
            End Get
        End Property

        Friend ReadOnly Property str701() As String
            Get
                Return ResourceManager.GetString("str701")
            End Get
        End Property

        Friend ReadOnly Property str710() As String
            Get
                Return ResourceManager.GetString("str710")
            End Get
        End Property

        Friend ReadOnly Property str712() As String
            Get
                Return ResourceManager.GetString("str712")
            End Get
        End Property

        Friend ReadOnly Property str713() As String
            Get
                Return ResourceManager.GetString("str713")
            End Get
        End Property

        Friend ReadOnly Property str750() As String
            Get
                Return ResourceManager.GetString("str750")
            End Get
        End Property

        Friend ReadOnly Property str751() As String
            Get
                Return ResourceManager.GetString("str751")
            End Get
        End Property

        Friend ReadOnly Property str752() As String
            Get
                Return ResourceManager.GetString("str752")
            End Get
        End Property

        Friend ReadOnly Property str800() As String
            Get
                Return ResourceManager.GetString("str800")
            End Get
        End Property

        Friend ReadOnly Property str801() As String
            Get
                Return ResourceManager.GetString("str801")
            End Get
        End Property

        Friend ReadOnly Property str802() As String
            Get
                Return ResourceManager.GetString("str802")
            End Get
        End Property

        Friend ReadOnly Property str803() As String
            Get
                Return ResourceManager.GetString("str803")
            End Get
        End Property

        Friend ReadOnly Property str804() As String
            Get
                Return ResourceManager.GetString("str804")
            End Get
        End Property

        Friend ReadOnly Property str805() As String
            Get
                Return ResourceManager.GetString("str805")
            End Get
        End Property

        Friend ReadOnly Property str806() As String
            Get
                Return ResourceManager.GetString("str806")
            End Get
        End Property

        Friend ReadOnly Property str810() As String
            Get
                Return ResourceManager.GetString("str810")
            End Get
        End Property

        Friend ReadOnly Property str815() As String
            Get
                Return ResourceManager.GetString("str815")
            End Get
        End Property

        Friend ReadOnly Property str816() As String
            Get
                Return ResourceManager.GetString("str816")
            End Get
        End Property

        Friend ReadOnly Property str821() As String
            Get
                Return ResourceManager.GetString("str821")
            End Get
        End Property

        Friend ReadOnly Property str825() As String
            Get
                Return ResourceManager.GetString("str825")
            End Get
        End Property

        Friend ReadOnly Property str826() As String
            Get
                Return ResourceManager.GetString("str826")
            End Get
        End Property

        Friend ReadOnly Property str827() As String
            Get
                Return ResourceManager.GetString("str827")
            End Get
        End Property

        Friend ReadOnly Property str831() As String
            Get
                Return ResourceManager.GetString("str831")
            End Get
        End Property

        Friend ReadOnly Property str832() As String
            Get
                Return ResourceManager.GetString("str832")
            End Get
        End Property

        Friend ReadOnly Property str833() As String
            Get
                Return ResourceManager.GetString("str833")
            End Get
        End Property

        Friend ReadOnly Property str900() As String
            Get
                Return ResourceManager.GetString("str900")
            End Get
        End Property

        Friend ReadOnly Property str901() As String
            Get
                Return ResourceManager.GetString("str901")
            End Get
        End Property

        Friend ReadOnly Property str902() As String
            Get
                Return ResourceManager.GetString("str902")
            End Get
        End Property

        Friend ReadOnly Property str910() As String
            Get
                Return ResourceManager.GetString("str910")
            End Get
        End Property

        Friend ReadOnly Property str950() As String
            Get
                Return ResourceManager.GetString("str950")
            End Get
        End Property

        Friend ReadOnly Property str951() As String
            Get
                Return ResourceManager.GetString("str951")
            End Get
        End Property

        Friend ReadOnly Property str952() As String
            Get
                Return ResourceManager.GetString("str952")
            End Get
        End Property

        Friend ReadOnly Property str953() As String
            Get
                Return ResourceManager.GetString("str953")
            End Get
        End Property

        Friend ReadOnly Property str1100() As String
            Get
                Return ResourceManager.GetString("str1100")
            End Get
        End Property

        Friend ReadOnly Property str1101() As String
            Get
                Return ResourceManager.GetString("str1101")
            End Get
        End Property

        Friend ReadOnly Property str1109() As String
            Get
                Return ResourceManager.GetString("str1109")
            End Get
        End Property

        Friend ReadOnly Property str1110() As String
            Get
                Return ResourceManager.GetString("str1110")
            End Get
        End Property

        Friend ReadOnly Property str1112() As String
            Get
                Return ResourceManager.GetString("str1112")
            End Get
        End Property

        Friend ReadOnly Property str1113() As String
            Get
                Return ResourceManager.GetString("str1113")
            End Get
        End Property

        Friend ReadOnly Property str1114() As String
            Get
                Return ResourceManager.GetString("str1114")
            End Get
        End Property

        Friend ReadOnly Property str1115() As String
            Get
                Return ResourceManager.GetString("str1115")
            End Get
        End Property

        Friend ReadOnly Property str1116() As String
            Get
                Return ResourceManager.GetString("str1116")
            End Get
        End Property

        Friend ReadOnly Property str1117() As String
            Get
                Return ResourceManager.GetString("str1117")
            End Get
        End Property

        Friend ReadOnly Property str1121() As String
            Get
                Return ResourceManager.GetString("str1121")
            End Get
        End Property

        Friend ReadOnly Property str1122() As String
            Get
                Return ResourceManager.GetString("str1122")
            End Get
        End Property

        Friend ReadOnly Property str1123() As String
            Get
                Return ResourceManager.GetString("str1123")
            End Get
        End Property

        Friend ReadOnly Property str1124() As String
            Get
                Return ResourceManager.GetString("str1124")
            End Get
        End Property

        Friend ReadOnly Property str1150() As String
            Get
                Return ResourceManager.GetString("str1150")
            End Get
        End Property

        Friend ReadOnly Property str1201() As String
            Get
                Return ResourceManager.GetString("str1201")
            End Get
        End Property

        Friend ReadOnly Property str1205() As String
            Get
                Return ResourceManager.GetString("str1205")
            End Get
        End Property

        Friend ReadOnly Property str1220() As String
            Get
                Return ResourceManager.GetString("str1220")
            End Get
        End Property

        Friend ReadOnly Property str1221() As String
            Get
                Return ResourceManager.GetString("str1221")
            End Get
        End Property

        Friend ReadOnly Property str1235() As String
            Get
                Return ResourceManager.GetString("str1235")
            End Get
        End Property

        Friend ReadOnly Property str1236() As String
            Get
                Return ResourceManager.GetString("str1236")
            End Get
        End Property

        Friend ReadOnly Property str1237() As String
            Get
                Return ResourceManager.GetString("str1237")
            End Get
        End Property

        Friend ReadOnly Property str1240() As String
            Get
                Return ResourceManager.GetString("str1240")
            End Get
        End Property

        Friend ReadOnly Property str1241() As String
            Get
                Return ResourceManager.GetString("str1241")
            End Get
        End Property

        Friend ReadOnly Property str1242() As String
            Get
                Return ResourceManager.GetString("str1242")
            End Get
        End Property

        Friend ReadOnly Property str1243() As String
            Get
                Return ResourceManager.GetString("str1243")
            End Get
        End Property

        Friend ReadOnly Property str1244() As String
            Get
                Return ResourceManager.GetString("str1244")
            End Get
        End Property

        Friend ReadOnly Property str1245() As String
            Get
                Return ResourceManager.GetString("str1245")
            End Get
        End Property

        Friend ReadOnly Property str1250() As String
            Get
                Return ResourceManager.GetString("str1250")
            End Get
        End Property

        Friend ReadOnly Property str1251() As String
            Get
                Return ResourceManager.GetString("str1251")
            End Get
        End Property

        Friend ReadOnly Property str1252() As String
            Get
                Return ResourceManager.GetString("str1252")
            End Get
        End Property

        Friend ReadOnly Property str1253() As String
            Get
                Return ResourceManager.GetString("str1253")
            End Get
        End Property

        Friend ReadOnly Property str1254() As String
            Get
                Return ResourceManager.GetString("str1254")
            End Get
        End Property

        Friend ReadOnly Property str1291() As String
            Get
                Return ResourceManager.GetString("str1291")
            End Get
        End Property

        Friend ReadOnly Property str1292() As String
            Get
                Return ResourceManager.GetString("str1292")
            End Get
        End Property

        Friend ReadOnly Property str1296() As String
            Get
                Return ResourceManager.GetString("str1296")
            End Get
        End Property

        Friend ReadOnly Property str1300() As String
            Get
                Return ResourceManager.GetString("str1300")
            End Get
        End Property

        Friend ReadOnly Property str1302() As String
            Get
                Return ResourceManager.GetString("str1302")
            End Get
        End Property

        Friend ReadOnly Property str1303() As String
            Get
                Return ResourceManager.GetString("str1303")
            End Get
        End Property

        Friend ReadOnly Property str1401() As String
            Get
                Return ResourceManager.GetString("str1401")
            End Get
        End Property

        Friend ReadOnly Property str1402() As String
            Get
                Return ResourceManager.GetString("str1402")
            End Get
        End Property

        Friend ReadOnly Property str1403() As String
            Get
                Return ResourceManager.GetString("str1403")
            End Get
        End Property

        Friend ReadOnly Property str1404() As String
            Get
                Return ResourceManager.GetString("str1404")
            End Get
        End Property

        Friend ReadOnly Property str1405() As String
            Get
                Return ResourceManager.GetString("str1405")
            End Get
        End Property

        Friend ReadOnly Property str1410() As String
            Get
                Return ResourceManager.GetString("str1410")
            End Get
        End Property

        Friend ReadOnly Property str1411() As String
            Get
                Return ResourceManager.GetString("str1411")
            End Get
        End Property

        Friend ReadOnly Property str1412() As String
            Get
                Return ResourceManager.GetString("str1412")
            End Get
        End Property

        Friend ReadOnly Property str1413() As String
            Get
                Return ResourceManager.GetString("str1413")
            End Get
        End Property

        Friend ReadOnly Property str1414() As String
            Get
                Return ResourceManager.GetString("str1414")
            End Get
        End Property

        Friend ReadOnly Property str1600() As String
            Get
                Return ResourceManager.GetString("str1600")
            End Get
        End Property

        Friend ReadOnly Property str1601() As String
            Get
                Return ResourceManager.GetString("str1601")
            End Get
        End Property

        Friend ReadOnly Property str1700() As String
            Get
                Return ResourceManager.GetString("str1700")
            End Get
        End Property

        Friend ReadOnly Property str2000() As String
            Get
                Return ResourceManager.GetString("str2000")
            End Get
        End Property

        Friend ReadOnly Property str3151() As String
            Get
                Return ResourceManager.GetString("str3151")
            End Get
        End Property

        Friend ReadOnly Property str3161() As String
            Get
                Return ResourceManager.GetString("str3161")
            End Get
        End Property

        Friend ReadOnly Property str10040() As String
            Get
                Return ResourceManager.GetString("str10040")
            End Get
        End Property

        Friend ReadOnly Property str10041() As String
            Get
                Return ResourceManager.GetString("str10041")
            End Get
        End Property

        Friend ReadOnly Property str11083() As String
            Get
                Return ResourceManager.GetString("str11083")
            End Get
        End Property

        Friend ReadOnly Property str11091() As String
            Get
                Return ResourceManager.GetString("str11091")
            End Get
        End Property

        Friend ReadOnly Property str11092() As String
            Get
                Return ResourceManager.GetString("str11092")
            End Get
        End Property

        Friend ReadOnly Property str11093() As String
            Get
                Return ResourceManager.GetString("str11093")
            End Get
        End Property

        Friend ReadOnly Property str11095() As String
            Get
                Return ResourceManager.GetString("str11095")
            End Get
        End Property

        Friend ReadOnly Property str11096() As String
            Get
                Return ResourceManager.GetString("str11096")
            End Get
        End Property

        Friend ReadOnly Property str11104() As String
            Get
                Return ResourceManager.GetString("str11104")
            End Get
        End Property

        Friend ReadOnly Property str11149() As String
            Get
                Return ResourceManager.GetString("str11149")
            End Get
        End Property

        Friend ReadOnly Property str11152() As String
            Get
                Return ResourceManager.GetString("str11152")
            End Get
        End Property

        Friend ReadOnly Property HideSloper() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HideSloper"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ShowSloper() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ShowSloper"), System.Drawing.Bitmap)
            End Get
        End Property

    End Module
End Namespace
