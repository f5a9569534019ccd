' Lets the part's test project reach the controls of the screens (Friend fields).
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("006_CALROVIAP510.Tests")>
