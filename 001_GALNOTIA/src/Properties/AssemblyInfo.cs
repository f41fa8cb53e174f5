// The tests (tests/CSharp.Tests) reach the POS's internal classes (Program, DBClass).
[assembly: System.Runtime.CompilerServices.InternalsVisibleTo("CSharp.Tests")]
