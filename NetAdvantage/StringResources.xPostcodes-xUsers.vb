' Exposes each text resource as a read-only shared property, so callers get localized text by
' property name instead of by a string key. Every getter hands a fixed key and the class's
' resourceCulture to the class's ResourceManager.GetString and returns the result unchanged. The
' keys follow one pattern per group: a Name entry, a Description entry, and a Description for each
' column-like item. All members share the same ResourceManager and resourceCulture, so changing
' the culture affects every property at once.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Resources
Imports System.Globalization


Partial Friend Class StringResources
    Inherits Object


    ''' <summary>
    ''' The literal key must match the resource entry exactly, including case unless the manager
    ''' ignores case. Renaming the property alone does not change the lookup, and a key with no
    ''' entry makes GetString return Nothing rather than throw.
    ''' </summary>
    Friend Shared ReadOnly Property xPostcodesDescription() As String
        Get
            ' If resourceCulture is Nothing, GetString uses the thread's CurrentUICulture. A
            ' culture without this entry falls back through its parent cultures to the neutral
            ' resources.
            Return ResourceManager.GetString("xPostcodesDescription", resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Name and Description are separate entries, so a group can have a localized name and no
    ''' description, or the reverse. Each property must be checked on its own for Nothing.
    ''' </summary>
    Friend Shared ReadOnly Property xPostcodesName() As String
        Get
            Return ResourceManager.GetString("xPostcodesName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xPostcodesPostcodeIDDescription() As String
        Get
            Return ResourceManager.GetString("xPostcodesPostcodeIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xPostcodesPostcodeNumberDescription() As String
        Get
            Return ResourceManager.GetString("xPostcodesPostcodeNumberDescription", resourceCulture)
        End Get
    End Property


    ''' <summary>
    ''' The xPrivileges group adds a third column entry, PrivilegeLevel, beyond the ID and
    ''' description pair. Adding a column means adding a resource entry and a matching property with
    ''' the same key.
    ''' </summary>
    Friend Shared ReadOnly Property xPrivilegesDescription() As String
        Get
            Return ResourceManager.GetString("xPrivilegesDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xPrivilegesName() As String
        Get
            Return ResourceManager.GetString("xPrivilegesName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xPrivilegesPrivilegeDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("xPrivilegesPrivilegeDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xPrivilegesPrivilegeIDDescription() As String
        Get
            Return ResourceManager.GetString("xPrivilegesPrivilegeIDDescription", resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The getter adds no default text. Callers that concatenate or display the result must handle
    ''' Nothing when the entry is missing.
    ''' </summary>
    Friend Shared ReadOnly Property xPrivilegesPrivilegeLevelDescription() As String
        Get
            Return ResourceManager.GetString("xPrivilegesPrivilegeLevelDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xSalutationDescription() As String
        Get
            Return ResourceManager.GetString("xSalutationDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xSalutationName() As String
        Get
            Return ResourceManager.GetString("xSalutationName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xSalutationSalutationIDDescription() As String
        Get
            Return ResourceManager.GetString("xSalutationSalutationIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xSalutationSalutationNameDescription() As String
        Get
            Return ResourceManager.GetString("xSalutationSalutationNameDescription", resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Each read performs a fresh GetString call, with no caching in the property. The
    ''' ResourceManager keeps its own loaded resource sets, so repeated reads do not reload the
    ''' file.
    ''' </summary>
    Friend Shared ReadOnly Property xStatesDescription() As String
        Get
            Return ResourceManager.GetString("xStatesDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xStatesName() As String
        Get
            Return ResourceManager.GetString("xStatesName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xStatesStateIDDescription() As String
        Get
            Return ResourceManager.GetString("xStatesStateIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xStatesStateNameDescription() As String
        Get
            Return ResourceManager.GetString("xStatesStateNameDescription", resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Key strings are duplicated between the property name and the literal. A typo in either one
    ''' compiles cleanly and only shows up as Nothing at run time.
    ''' </summary>
    Friend Shared ReadOnly Property xStatusDescription() As String
        Get
            Return ResourceManager.GetString("xStatusDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xStatusName() As String
        Get
            Return ResourceManager.GetString("xStatusName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xStatusStatusIDDescription() As String
        Get
            Return ResourceManager.GetString("xStatusStatusIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xStatusStatusNameDescription() As String
        Get
            Return ResourceManager.GetString("xStatusStatusNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xSuburbsDescription() As String
        Get
            Return ResourceManager.GetString("xSuburbsDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xSuburbsName() As String
        Get
            Return ResourceManager.GetString("xSuburbsName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xSuburbsSuburbIDDescription() As String
        Get
            Return ResourceManager.GetString("xSuburbsSuburbIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xSuburbsSuburbNameDescription() As String
        Get
            Return ResourceManager.GetString("xSuburbsSuburbNameDescription", resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The xUsers group has the most column entries, five, each with the prefix xUsers, then the
    ''' column name, then Description.
    ''' </summary>
    Friend Shared ReadOnly Property xUsersDescription() As String
        Get
            Return ResourceManager.GetString("xUsersDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xUsersName() As String
        Get
            Return ResourceManager.GetString("xUsersName", resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' xUsersPrivilegeIDDescription is a separate entry from xPrivilegesPrivilegeIDDescription.
    ''' Changing one text leaves the other as it was, even where both describe an ID column.
    ''' </summary>
    Friend Shared ReadOnly Property xUsersPrivilegeIDDescription() As String
        Get
            Return ResourceManager.GetString("xUsersPrivilegeIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xUsersUserIDDescription() As String
        Get
            Return ResourceManager.GetString("xUsersUserIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xUsersUserIsActiveDescription() As String
        Get
            Return ResourceManager.GetString("xUsersUserIsActiveDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xUsersUserNameDescription() As String
        Get
            Return ResourceManager.GetString("xUsersUserNameDescription", resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' This returns resource text found under the key, like every other member. It reads nothing
    ''' beyond the resource file for the active culture.
    ''' </summary>
    Friend Shared ReadOnly Property xUsersUserPasswordDescription() As String
        Get
            Return ResourceManager.GetString("xUsersUserPasswordDescription", resourceCulture)
        End Get
    End Property

End Class
