using System.Runtime.CompilerServices;

// The tests of the console's data layer (tests/Manager.Tests) reach its repository and models.
[assembly: InternalsVisibleTo("Manager.Tests")]
