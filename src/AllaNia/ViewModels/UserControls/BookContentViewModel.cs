/*
 * Flattens an EnglishBookModel's units and their nested ExtrasContent into one ordered list of
 * BookContentModel entries, and forwards page jumps to the current book. Each unit becomes an
 * entry with margin 5. Its nested entries follow it at once, visited depth first, with the left
 * margin growing by 5 per level (10, then 15, then 20). Indentation in this flat list therefore
 * shows nesting depth.
 */
using AllaNia.Models;
using Avalonia.Media;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace AllaNia.ViewModels.UserControls
{
    public class BookContentViewModel : ViewModelBase
    {
        public ObservableCollection<BookContentModel> BookContents {get;} = new ObservableCollection<BookContentModel>();

        public BookContentViewModel(EnglishBookModel bookContents)
        {
          SetBookContents(bookContents);
        }
        public BookContentViewModel()
        {
           
        }
        private void SetBookContents(EnglishBookModel bookContents)
        {
           // Clearing first means a repeated call replaces the list instead of appending to it.
           BookContents.Clear();
           foreach(var item in bookContents.Units)
            {
                var data = new BookContentModel
                {
                    Content = item.Title,
                    StartPageNumber = item.Page,
                    Margin = 5
                };
                BookContents.Add(data);
                 FillInner(item.ExtrasContent,10);
            }
        }

        private void FillInner(List<EnglsihBookContent> contents,double margLeft)
        {
            // A null or empty list ends this branch of the recursion.
            if (contents!=null && contents.Any())
            {
                foreach (var item in contents)
                {
                    var data = new BookContentModel
                    {
                        Content = item.Title,
                        StartPageNumber = item.Page,
                        Margin = margLeft,
                        IsSubContent = true
                    };
                    BookContents.Add(data);
                    FillInner(item.ExtrasContent,margLeft+5);
                }
            }
        }

        /// <summary>
        /// Throws if App.ToolContext.CurrentBook is null.
        /// </summary>
        public void GotoPageCommand(int page)
        {
            App.ToolContext.CurrentBook.GoToPage(page);
        }

    }
}
