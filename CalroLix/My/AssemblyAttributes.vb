Imports System.Runtime.CompilerServices

<Assembly: InternalsVisibleTo("CalroLixTests")>
