''' <summary>
''' Setting CurrentUser to Nothing must still read back a user with no UserName, and a set user
''' comes back as that same instance.
''' </summary>
Public Class EventManagerTests

  <Fact>
  Public Sub CurrentUserIsNeverNothingAndGivesBackTheUserSet()
    EventManager.CurrentUser = Nothing
    Assert.NotNull(EventManager.CurrentUser)
    Assert.Null(EventManager.CurrentUser.UserName)

    Dim user As New DocuProUser("clerk", 7, "A Clerk", "Records", 3, 1)
    EventManager.CurrentUser = user
    Assert.Same(user, EventManager.CurrentUser)
  End Sub

End Class
