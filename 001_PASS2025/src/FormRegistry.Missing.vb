Partial Module FormRegistry

    Partial Public NotInheritable Class FormSlots

        ''' <summary>
        ''' The list of the user's procedures that the Favorites drop-down and the tool menu open
        ''' for their "list" entry (index or tag -1): the favourites window, which lists, orders
        ''' and removes them.
        ''' </summary>
        Public Property ItemListForm As FavoritesFrm
            Get
                Return My.Forms.FavoritesFrm
            End Get
            Set(value As FavoritesFrm)
                My.Forms.FavoritesFrm = value
            End Set
        End Property

        ''' <summary>
        ''' The window that shows a running update (UpdateHelper.ShowResult closes it before it
        ''' reports the result). No such window is part of this code, so the slot holds whatever
        ''' window an update shows and stays Nothing otherwise; ShowResult reads it inside its own
        ''' Try.
        ''' </summary>
        Public Property atvv As Form

        ''' <summary>
        ''' The main window under the name the options window uses for it (the font of its
        ''' ReferenceLabel is the one the options window scales): the same window as MainForm.
        ''' </summary>
        Public Property MainWindow As PASSFrm
            Get
                Return MainForm
            End Get
            Set(value As PASSFrm)
                MainForm = value
            End Set
        End Property

        ''' <summary>The probability calculator FormNavigator.OpenPanelForm shows for its tool id.</summary>
        Public Property ProbCalcFrm As ProbCalcFrm
            Get
                Return My.Forms.ProbCalcFrm
            End Get
            Set(value As ProbCalcFrm)
                My.Forms.ProbCalcFrm = value
            End Set
        End Property

        ''' <summary>The proportions (odds-ratio) tool FormNavigator.OpenPanelForm shows for its tool id.</summary>
        Public Property OddsRatioFrm As OddsRatioFrm
            Get
                Return My.Forms.OddsRatioFrm
            End Get
            Set(value As OddsRatioFrm)
                My.Forms.OddsRatioFrm = value
            End Set
        End Property

    End Class

End Module
