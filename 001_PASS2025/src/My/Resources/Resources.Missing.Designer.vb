Option Strict On
Option Explicit On

Namespace My.Resources

    ' String resources the report builders (ButtonSetLoader.MessagesAndGroupSizes.vb) and the help-system updater read.
    ' They live in the same resource file as the images and are looked up by the property name.

    Partial Friend Module Resources

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2670992.
        '''</summary>
        Friend ReadOnly Property Label2670992() As String
            Get
                Return ResourceManager.GetString("Label2670992", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2671079.
        '''</summary>
        Friend ReadOnly Property Label2671079() As String
            Get
                Return ResourceManager.GetString("Label2671079", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2671219.
        '''</summary>
        Friend ReadOnly Property Label2671219() As String
            Get
                Return ResourceManager.GetString("Label2671219", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2671279.
        '''</summary>
        Friend ReadOnly Property Label2671279() As String
            Get
                Return ResourceManager.GetString("Label2671279", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2671331.
        '''</summary>
        Friend ReadOnly Property Label2671331() As String
            Get
                Return ResourceManager.GetString("Label2671331", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2671377.
        '''</summary>
        Friend ReadOnly Property Label2671377() As String
            Get
                Return ResourceManager.GetString("Label2671377", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2671425.
        '''</summary>
        Friend ReadOnly Property Label2671425() As String
            Get
                Return ResourceManager.GetString("Label2671425", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2671610.
        '''</summary>
        Friend ReadOnly Property Label2671610() As String
            Get
                Return ResourceManager.GetString("Label2671610", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2672869.
        '''</summary>
        Friend ReadOnly Property Label2672869() As String
            Get
                Return ResourceManager.GetString("Label2672869", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2673730.
        '''</summary>
        Friend ReadOnly Property Label2673730() As String
            Get
                Return ResourceManager.GetString("Label2673730", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2673789.
        '''</summary>
        Friend ReadOnly Property Label2673789() As String
            Get
                Return ResourceManager.GetString("Label2673789", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2673799.
        '''</summary>
        Friend ReadOnly Property Label2673799() As String
            Get
                Return ResourceManager.GetString("Label2673799", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2673844.
        '''</summary>
        Friend ReadOnly Property Label2673844() As String
            Get
                Return ResourceManager.GetString("Label2673844", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2673892.
        '''</summary>
        Friend ReadOnly Property Label2673892() As String
            Get
                Return ResourceManager.GetString("Label2673892", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2673967.
        '''</summary>
        Friend ReadOnly Property Label2673967() As String
            Get
                Return ResourceManager.GetString("Label2673967", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2674227.
        '''</summary>
        Friend ReadOnly Property Label2674227() As String
            Get
                Return ResourceManager.GetString("Label2674227", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2674279.
        '''</summary>
        Friend ReadOnly Property Label2674279() As String
            Get
                Return ResourceManager.GetString("Label2674279", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2674384.
        '''</summary>
        Friend ReadOnly Property Label2674384() As String
            Get
                Return ResourceManager.GetString("Label2674384", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2674617.
        '''</summary>
        Friend ReadOnly Property Label2674617() As String
            Get
                Return ResourceManager.GetString("Label2674617", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2674638.
        '''</summary>
        Friend ReadOnly Property Label2674638() As String
            Get
                Return ResourceManager.GetString("Label2674638", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2674664.
        '''</summary>
        Friend ReadOnly Property Label2674664() As String
            Get
                Return ResourceManager.GetString("Label2674664", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2676745.
        '''</summary>
        Friend ReadOnly Property Label2676745() As String
            Get
                Return ResourceManager.GetString("Label2676745", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2676804.
        '''</summary>
        Friend ReadOnly Property Label2676804() As String
            Get
                Return ResourceManager.GetString("Label2676804", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2676954.
        '''</summary>
        Friend ReadOnly Property Label2676954() As String
            Get
                Return ResourceManager.GetString("Label2676954", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2677209.
        '''</summary>
        Friend ReadOnly Property Label2677209() As String
            Get
                Return ResourceManager.GetString("Label2677209", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2677402.
        '''</summary>
        Friend ReadOnly Property Label2677402() As String
            Get
                Return ResourceManager.GetString("Label2677402", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2677461.
        '''</summary>
        Friend ReadOnly Property Label2677461() As String
            Get
                Return ResourceManager.GetString("Label2677461", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2677463.
        '''</summary>
        Friend ReadOnly Property Label2677463() As String
            Get
                Return ResourceManager.GetString("Label2677463", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2677496.
        '''</summary>
        Friend ReadOnly Property Label2677496() As String
            Get
                Return ResourceManager.GetString("Label2677496", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2677542.
        '''</summary>
        Friend ReadOnly Property Label2677542() As String
            Get
                Return ResourceManager.GetString("Label2677542", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2677579.
        '''</summary>
        Friend ReadOnly Property Label2677579() As String
            Get
                Return ResourceManager.GetString("Label2677579", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2677619.
        '''</summary>
        Friend ReadOnly Property Label2677619() As String
            Get
                Return ResourceManager.GetString("Label2677619", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2677818.
        '''</summary>
        Friend ReadOnly Property Label2677818() As String
            Get
                Return ResourceManager.GetString("Label2677818", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2677851.
        '''</summary>
        Friend ReadOnly Property Label2677851() As String
            Get
                Return ResourceManager.GetString("Label2677851", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2678054.
        '''</summary>
        Friend ReadOnly Property Label2678054() As String
            Get
                Return ResourceManager.GetString("Label2678054", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2679816.
        '''</summary>
        Friend ReadOnly Property Label2679816() As String
            Get
                Return ResourceManager.GetString("Label2679816", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2679915.
        '''</summary>
        Friend ReadOnly Property Label2679915() As String
            Get
                Return ResourceManager.GetString("Label2679915", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2681022.
        '''</summary>
        Friend ReadOnly Property Label2681022() As String
            Get
                Return ResourceManager.GetString("Label2681022", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2681088.
        '''</summary>
        Friend ReadOnly Property Label2681088() As String
            Get
                Return ResourceManager.GetString("Label2681088", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2681127.
        '''</summary>
        Friend ReadOnly Property Label2681127() As String
            Get
                Return ResourceManager.GetString("Label2681127", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2681220.
        '''</summary>
        Friend ReadOnly Property Label2681220() As String
            Get
                Return ResourceManager.GetString("Label2681220", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2681610.
        '''</summary>
        Friend ReadOnly Property Label2681610() As String
            Get
                Return ResourceManager.GetString("Label2681610", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2681769.
        '''</summary>
        Friend ReadOnly Property Label2681769() As String
            Get
                Return ResourceManager.GetString("Label2681769", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2682592.
        '''</summary>
        Friend ReadOnly Property Label2682592() As String
            Get
                Return ResourceManager.GetString("Label2682592", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2682594.
        '''</summary>
        Friend ReadOnly Property Label2682594() As String
            Get
                Return ResourceManager.GetString("Label2682594", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2682626.
        '''</summary>
        Friend ReadOnly Property Label2682626() As String
            Get
                Return ResourceManager.GetString("Label2682626", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2682637.
        '''</summary>
        Friend ReadOnly Property Label2682637() As String
            Get
                Return ResourceManager.GetString("Label2682637", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2682717.
        '''</summary>
        Friend ReadOnly Property Label2682717() As String
            Get
                Return ResourceManager.GetString("Label2682717", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2682865.
        '''</summary>
        Friend ReadOnly Property Label2682865() As String
            Get
                Return ResourceManager.GetString("Label2682865", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2683966.
        '''</summary>
        Friend ReadOnly Property Label2683966() As String
            Get
                Return ResourceManager.GetString("Label2683966", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2684019.
        '''</summary>
        Friend ReadOnly Property Label2684019() As String
            Get
                Return ResourceManager.GetString("Label2684019", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2684097.
        '''</summary>
        Friend ReadOnly Property Label2684097() As String
            Get
                Return ResourceManager.GetString("Label2684097", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2684107.
        '''</summary>
        Friend ReadOnly Property Label2684107() As String
            Get
                Return ResourceManager.GetString("Label2684107", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2684220.
        '''</summary>
        Friend ReadOnly Property Label2684220() As String
            Get
                Return ResourceManager.GetString("Label2684220", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2685001.
        '''</summary>
        Friend ReadOnly Property Label2685001() As String
            Get
                Return ResourceManager.GetString("Label2685001", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2685127.
        '''</summary>
        Friend ReadOnly Property Label2685127() As String
            Get
                Return ResourceManager.GetString("Label2685127", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2685181.
        '''</summary>
        Friend ReadOnly Property Label2685181() As String
            Get
                Return ResourceManager.GetString("Label2685181", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2685303.
        '''</summary>
        Friend ReadOnly Property Label2685303() As String
            Get
                Return ResourceManager.GetString("Label2685303", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2685394.
        '''</summary>
        Friend ReadOnly Property Label2685394() As String
            Get
                Return ResourceManager.GetString("Label2685394", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2685468.
        '''</summary>
        Friend ReadOnly Property Label2685468() As String
            Get
                Return ResourceManager.GetString("Label2685468", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2685525.
        '''</summary>
        Friend ReadOnly Property Label2685525() As String
            Get
                Return ResourceManager.GetString("Label2685525", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2685574.
        '''</summary>
        Friend ReadOnly Property Label2685574() As String
            Get
                Return ResourceManager.GetString("Label2685574", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2685707.
        '''</summary>
        Friend ReadOnly Property Label2685707() As String
            Get
                Return ResourceManager.GetString("Label2685707", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2685915.
        '''</summary>
        Friend ReadOnly Property Label2685915() As String
            Get
                Return ResourceManager.GetString("Label2685915", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2685918.
        '''</summary>
        Friend ReadOnly Property Label2685918() As String
            Get
                Return ResourceManager.GetString("Label2685918", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2685924.
        '''</summary>
        Friend ReadOnly Property Label2685924() As String
            Get
                Return ResourceManager.GetString("Label2685924", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2686384.
        '''</summary>
        Friend ReadOnly Property Label2686384() As String
            Get
                Return ResourceManager.GetString("Label2686384", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2686520.
        '''</summary>
        Friend ReadOnly Property Label2686520() As String
            Get
                Return ResourceManager.GetString("Label2686520", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2686570.
        '''</summary>
        Friend ReadOnly Property Label2686570() As String
            Get
                Return ResourceManager.GetString("Label2686570", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2686770.
        '''</summary>
        Friend ReadOnly Property Label2686770() As String
            Get
                Return ResourceManager.GetString("Label2686770", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2686795.
        '''</summary>
        Friend ReadOnly Property Label2686795() As String
            Get
                Return ResourceManager.GetString("Label2686795", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2686881.
        '''</summary>
        Friend ReadOnly Property Label2686881() As String
            Get
                Return ResourceManager.GetString("Label2686881", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2688422.
        '''</summary>
        Friend ReadOnly Property Label2688422() As String
            Get
                Return ResourceManager.GetString("Label2688422", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2688472.
        '''</summary>
        Friend ReadOnly Property Label2688472() As String
            Get
                Return ResourceManager.GetString("Label2688472", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2688530.
        '''</summary>
        Friend ReadOnly Property Label2688530() As String
            Get
                Return ResourceManager.GetString("Label2688530", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2696226.
        '''</summary>
        Friend ReadOnly Property Label2696226() As String
            Get
                Return ResourceManager.GetString("Label2696226", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2696267.
        '''</summary>
        Friend ReadOnly Property Label2696267() As String
            Get
                Return ResourceManager.GetString("Label2696267", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2696432.
        '''</summary>
        Friend ReadOnly Property Label2696432() As String
            Get
                Return ResourceManager.GetString("Label2696432", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2697284.
        '''</summary>
        Friend ReadOnly Property Label2697284() As String
            Get
                Return ResourceManager.GetString("Label2697284", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2697630.
        '''</summary>
        Friend ReadOnly Property Label2697630() As String
            Get
                Return ResourceManager.GetString("Label2697630", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2697826.
        '''</summary>
        Friend ReadOnly Property Label2697826() As String
            Get
                Return ResourceManager.GetString("Label2697826", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2698815.
        '''</summary>
        Friend ReadOnly Property Label2698815() As String
            Get
                Return ResourceManager.GetString("Label2698815", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2700580.
        '''</summary>
        Friend ReadOnly Property Label2700580() As String
            Get
                Return ResourceManager.GetString("Label2700580", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2700816.
        '''</summary>
        Friend ReadOnly Property Label2700816() As String
            Get
                Return ResourceManager.GetString("Label2700816", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text Label2701578.
        '''</summary>
        Friend ReadOnly Property Label2701578() As String
            Get
                Return ResourceManager.GetString("Label2701578", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text msg_help_system_update1.
        '''</summary>
        Friend ReadOnly Property msg_help_system_update1() As String
            Get
                Return ResourceManager.GetString("msg_help_system_update1", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text msg_help_system_update3.
        '''</summary>
        Friend ReadOnly Property msg_help_system_update3() As String
            Get
                Return ResourceManager.GetString("msg_help_system_update3", _resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the resource text msg_is_proceed.
        '''</summary>
        Friend ReadOnly Property msg_is_proceed() As String
            Get
                Return ResourceManager.GetString("msg_is_proceed", _resourceCulture)
            End Get
        End Property
    End Module
End Namespace
