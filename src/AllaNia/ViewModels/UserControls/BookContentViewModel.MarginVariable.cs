/*
 * Flattens a book's unit tree into one observable list of table-of-contents entries, using the
 * margin to show nesting depth. The book constructor calls SetBookContents, which adds each unit
 * and passes its extras to the recursive FillInner. GotoPageCommand sends a chosen page number to
 * the current book through App.ToolContext.
 */
using AllaNia.Models;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace AllaNia.ViewModels.UserControls
{
    public class BookContentViewModel : ViewModelBase
    {
        public ObservableCollection<BookContentModel> BookContents { get; } = new ObservableCollection<BookContentModel>();

        public BookContentViewModel(EnglishBookModel bookContents)
        {
            SetBookContents(bookContents);
        }
        /// <summary>
        /// Leaves BookContents empty.
        /// </summary>
        public BookContentViewModel() { }

        /// <summary>
        /// Clears the list first so repeated calls don't append duplicates. Entries are added
        /// depth-first, so each unit is directly followed by all of its nested extras.
        /// </summary>
        private void SetBookContents(EnglishBookModel bookContents)
        {
            BookContents.Clear();

            foreach (var item in bookContents.Units)
            {
                var bookContentModel = new BookContentModel()
                {
                    Content = item.Title,
                    StartPageNumber = item.Page,
                    Margin = 5
                };
                BookContents.Add(bookContentModel);

                var margLeft = 10d;

                FillInner(item.ExtrasContent, margLeft);
            }
        }

        /// <summary>
        /// Adds 5 to the margin at each level, so a unit sits at 5, its extras at 10 and their
        /// extras at 15. A null or empty list ends that branch.
        /// </summary>
        private void FillInner(List<EnglsihBookContent> contents, double margLeft)
        {
            if (contents != null && contents.Any())
            {
                foreach (var content in contents)
                {
                    var tempModel = new BookContentModel
                    {
                        Content = content.Title,
                        StartPageNumber = content.Page,
                        Margin = margLeft,
                        IsSubContent = true
                    };
                    BookContents.Add(tempModel);

                    FillInner(content.ExtrasContent, margLeft + 5);
                }
            }
        }

        public void GotoPageCommand(int page)
        {
            // Needs App.ToolContext.CurrentBook to be set when this is called.
            App.ToolContext.CurrentBook.GoToPage(page);
        }
    }
}
