using System;
using System.IO;
using System.Linq;
using AllaNia.Core.Services;
using AllaNia.Presentation;
using Xunit;

namespace AllaNia.Core.Tests
{
    public class PresentationTests
    {
        /// <summary>
        /// A presentation made in the presentations screen keeps the sources chosen on its pages
        /// when preparing it is saved, and the others are left as they were.
        /// </summary>
        [Fact]
        public void ChosenSourcesAreSavedWithThePresentation()
        {
            CommonService.Paths.BaseBookDirectory = Path.Combine(Path.GetTempPath(), "allania-presentations-" + Guid.NewGuid().ToString("N")) + Path.DirectorySeparatorChar;
            Directory.CreateDirectory(CommonService.Paths.BaseBookDirectory);
            var first = Presentation.Presentation.CreatePresentation("Sunum - 1");
            Presentation.Presentation.CreatePresentation("Sunum - 2");

            first.SourceIds = new[] { 41, 7 }.ToList();
            Assert.True(Presentation.Presentation.SavePresentation(first));

            var list = Presentation.Presentation.PresentationList.ToList();
            Assert.Equal(new[] { 41, 7 }, list.Single(x => x.PresentationName == "Sunum - 1").SourceIds);
            Assert.Empty(list.Single(x => x.PresentationName == "Sunum - 2").SourceIds);

            Assert.True(Presentation.Presentation.DeletePresentation(first));
            Assert.False(Presentation.Presentation.SavePresentation(first));
            Assert.Single(Presentation.Presentation.PresentationList);
        }
    }
}
