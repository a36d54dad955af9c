Imports DevExpress.XtraNavBar
Imports IXVOLIN

''' <summary>
''' Opens screens the way a user does: a click on a link of the main menu's nav bars.
''' </summary>
Public Module Menu
    ''' <summary>The program's main menu: My.Forms' default instance, one per thread, so use it inside Ui.Run only.</summary>
    Public ReadOnly Property Main As MainMenu
        Get
            Return IXVOLIN.My.MyProject.Forms.MainMenu
        End Get
    End Property

    Public Iterator Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        For Each c As Control In parent.Controls
            Yield c
            For Each child In AllControls(c)
                Yield child
            Next
        Next
    End Function

    ''' <summary>Clicks the link that shows the item's caption (a modal screen returns when it closes).</summary>
    Public Sub ClickLink(ByVal item As NavBarItem)
        Dim link As Control = AllControls(Main).First(Function(c) TypeOf c Is LinkLabel AndAlso TypeOf c Is IButtonControl AndAlso c.Text = item.Caption)
        CType(link, IButtonControl).PerformClick()
    End Sub

    ''' <summary>Clicks the item's link and returns the screen it showed.</summary>
    Public Function Open(Of T As Form)(ByVal item As NavBarItem) As T
        ClickLink(item)
        Dim screen As T = Application.OpenForms.OfType(Of T)().Last()
        Ui.Pump()
        Return screen
    End Function
End Module
