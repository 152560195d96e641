/*
 * Builds a cascade of filter controls over a book's questions so the user can narrow them by
 * publisher, question type, subject, sub subject, title and test number before picking questions
 * for an exam. Each filter's Changed handler reads its selection and adds the next filter to the
 * wrap panel if needed. It then fills that filter with the distinct values left among questions
 * matching every selection so far, and stores those questions on itself. Clearing a selection
 * removes every later filter through a chain of Remove methods. Continuing takes the list from the
 * deepest filter that has questions and opens the question selection window.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Input;
using AllaNia.Core.Enums;
using AllaNia.Core.Events;
using AllaNia.Core.Models;
using AllaNia.Core.Services;
using AllaNia.Exam.Models;
using AllaNia.Properties;

namespace AllaNia.Exam
{
    /// <summary>
    /// Interaction logic for ExamQuestionFilter.xaml
    /// </summary>
    public partial class ExamQuestionFilter
    {
        #region Properties & Variables

        /// <summary>
        /// All questions in the book
        /// </summary>
        private readonly List<Question> _allQuestions = new List<Question>();

        /// <summary>
        /// Exam properties
        /// </summary>
        public ExamClass Exam;

        /// <summary>
        /// Publisher filter
        /// </summary>
        private Filter _filterPublisher;
        
        /// <summary>
        /// Question type filter
        /// </summary>
        private Filter _filterQuestionType;

        /// <summary>
        /// Test subject filter
        /// </summary>
        private Filter _filterSubjects;

        /// <summary>
        /// Subsubject filter
        /// </summary>
        private Filter _filterSubSubjects;
        
        /// <summary>
        /// Titles filter
        /// </summary>
        private Filter _filterTitles;

        /// <summary>
        /// Test nums filter
        /// </summary>
        private Filter _filterTests;

        /// <summary>
        /// Question No
        /// </summary>
        private Filter _filterQuestionNo;

        /// <summary>
        /// Selected publishers
        /// </summary>
        private List<string> _fPublishers = new List<string>();

        /// <summary>
        /// Selected question type names, as produced by Enum.GetName, compared against each
        /// question's type name.
        /// </summary>
        private List<string> _fQuestionTypes = new List<string>();

        private List<string> _fSubjects = new List<string>();

        private List<string> _fSubSubjects = new List<string>();

        private List<string> _fTitles = new List<string>();

        /// <summary>
        /// Selected test numbers as strings, matched against TestNo.ToString().
        /// </summary>
        private List<string> _fTestNotes = new List<string>();

        private List<string> _fQuestionNoList = new List<string>();

        /// <summary>
        /// Passed on unchanged to the Selector and SelectQuestion windows.
        /// </summary>
        private readonly string _className;

        #endregion Properties & Variables

        #region Constructor

        /// <summary>
        /// Only the publisher filter is created on load; each later filter appears as the earlier
        /// selections are made.
        /// </summary>
        public ExamQuestionFilter(ExamClass sinavData, List<Question> bookQuestions, string className)
        {
            InitializeComponent();
            _allQuestions = bookQuestions;
            _className = className;
            Exam = sinavData;
            Loaded += frmSinavSoruFiltre_Loaded;
        }

        #endregion Constructor

        #region UI Event Handlers

        private void frmSinavSoruFiltre_Loaded(object sender, RoutedEventArgs e)
        {
            txtPencereBaslik.Text = Exam.ExamName.ToUpper();
            LoadPublishers();
        }

        #endregion UI Event Handlers

        #region Methods

        /// <summary>
        /// Loads publishers list
        /// </summary>
        private void LoadPublishers()
        {
            // Options are the distinct publishers of all book questions, cast to object because
            // ContentList takes a list of objects.
            List<object> publishers =
                _allQuestions.Select(x => (object)x.Publisher)
                    .Distinct()
                    .ToList();

            // The publisher filter is the first child of wrpFiltreler and is not removed in this
            // class; later filters are appended behind it in cascade order, which
            // GetFiltrelenmisSorular relies on.
            _filterPublisher = new Filter(GeneralFilterType.Publisher)
                                   {
                                       Margin = new Thickness(5, 5, 0, 0),
                                       ContentList = publishers
                                   };
            _filterPublisher.Changed += PublisherListChanged;
            wrpFiltreler.Children.Add(_filterPublisher);
        }

        /// <summary>
        /// Trigerred Publisher list changed event
        /// </summary>
        private void PublisherListChanged()
        {
            _fPublishers = _filterPublisher.GetSelectedItems();
            // An empty selection clears this filter's question list and removes the question type
            // filter and, through the Remove chain, every filter after it.
            if (_fPublishers == null || !_fPublishers.Any())
            {
                _filterPublisher.Questions = null;
                RemoveQuestionTypeFilter();
                return;
            }

            // The next filter is created once and reused on later changes; only its options are
            // replaced.
            if (_filterQuestionType == null)
            {
                _filterQuestionType = new Filter(GeneralFilterType.QuestionType)
                                          {
                                              Margin = new Thickness(5, 5, 0, 0)
                                          };
                _filterQuestionType.Changed += QuestionTypeListChanged;
                wrpFiltreler.Children.Add(_filterQuestionType);
            }

            // Deferred LINQ query: it is enumerated both for the type options and for ToList
            // below, reading _fPublishers each time.
            var questions = _allQuestions.Where(x => _fPublishers.Contains(x.Publisher));
            var qTypes = questions.Select(x => x.QuestionType).Distinct();
            
            var contentlist = new List<object>();
            // Options are enum member names, so later handlers compare names rather than enum
            // values.
            if (qTypes != null)
            {
                foreach (var qType in qTypes)
                    contentlist.Add(Enum.GetName(typeof(QuestionType), qType));
            }
            _filterQuestionType.ContentList = contentlist;
            // This filter keeps the questions matching every selection up to and including its
            // own.
            _filterPublisher.Questions = questions != null
                                             ? questions.ToList()
                                             : null;
        }

        /// <summary>
        /// Trigerred QuestionType list changed event
        /// </summary>
        private void QuestionTypeListChanged()
        {
            _fQuestionTypes = _filterQuestionType.GetSelectedItems();
            if (_fQuestionTypes == null || !_fQuestionTypes.Any())
            {
                _filterQuestionType.Questions = null;
                RemoveSubjectFilter();
                return;
            }

            if (_filterSubjects == null)
            {
                _filterSubjects = new Filter(GeneralFilterType.Subject)
                                      {
                                          Margin = new Thickness(5, 5, 0, 0)
                                      };
                _filterSubjects.Changed += SubjectListChanged;
                wrpFiltreler.Children.Add(_filterSubjects);
            }

            // Each level reapplies every upstream selection to the full question list instead of
            // narrowing the previous level's stored list; with publishers {A} and types {T}, a
            // question from A whose type name is T is kept, while one from B or of another type is
            // dropped.
            var questions = _allQuestions.Where(x => _fQuestionTypes.Contains(Enum.GetName(typeof(QuestionType), x.QuestionType)) && _fPublishers.Contains(x.Publisher));
            var subjects = questions.Select(x => (object)x.Subject).Distinct();
            _filterSubjects.ContentList = subjects != null
                                              ? subjects.ToList()
                                              : null;
            _filterQuestionType.Questions = questions != null
                                                ? questions.ToList()
                                                : null;

        }

        /// <summary>
        /// Trigerred subject list changed event
        /// </summary>
        private void SubjectListChanged()
        {
            _fSubjects = _filterSubjects.GetSelectedItems();
            if (_fSubjects == null || !_fSubjects.Any())
            {
                _filterSubjects.Questions = null;
                RemoveSubSubjectFilter();
                return;
            }

            if (_filterSubSubjects == null)
            {
                _filterSubSubjects = new Filter(GeneralFilterType.SubSubject)
                {
                    Margin = new Thickness(5, 5, 0, 0)
                };
                _filterSubSubjects.Changed += SubSubjectListChanged;
                wrpFiltreler.Children.Add(_filterSubSubjects);
            }
            // Adds the subject condition to the publisher and question type conditions.
            var questions = _allQuestions.Where(x => _fSubjects.Contains(x.Subject) && _fPublishers.Contains(x.Publisher) && _fQuestionTypes.Contains(Enum.GetName(typeof(QuestionType), x.QuestionType)));
            var subSubjects = questions.Select(x => (object)x.SubSubject).Distinct();
            _filterSubSubjects.ContentList = subSubjects != null
                                          ? subSubjects.ToList()
                                          : null;
            _filterSubjects.Questions = questions != null
                                            ? questions.ToList()
                                            : null;

        }

        /// <summary>
        /// Triggered sub subject list changed event
        /// </summary>
        private void SubSubjectListChanged()
        {
            _fSubSubjects = _filterSubSubjects.GetSelectedItems();
            if (_fSubSubjects == null || !_fSubSubjects.Any())
            {
                _filterSubSubjects.Questions = null;
                RemoveHeaderFilter();
                return;
            }
            if (_filterTitles == null)
            {
                _filterTitles = new Filter(GeneralFilterType.Title)
                                    {
                                        Margin = new Thickness(5, 5, 0, 0)
                                    };
                _filterTitles.Changed += TitleListChanged;
                wrpFiltreler.Children.Add(_filterTitles);
            }
            // Four conditions must hold: sub subject, subject, publisher and question type.
            var questions = _allQuestions.Where(x => _fSubSubjects.Contains(x.SubSubject) && _fSubjects.Contains(x.Subject) && _fPublishers.Contains(x.Publisher) && _fQuestionTypes.Contains(Enum.GetName(typeof(QuestionType), x.QuestionType))); 
            var titles = questions.Select(x => (object)x.Title).Distinct();
            _filterTitles.ContentList = titles.ToList();
            _filterSubSubjects.Questions = questions != null
                                               ? questions.ToList()
                                               : null;
        }

        /// <summary>
        /// Triggered Header list changed event
        /// </summary>
        private void TitleListChanged()
        {
            _fTitles = _filterTitles.GetSelectedItems();
            if (_fTitles == null || !_fTitles.Any())
            {
                _filterTitles.Questions = null;
                RemoveTestFilter();
                return;
            }
            if (_filterTests == null)
            {
                _filterTests = new Filter(GeneralFilterType.TestNo)
                                   {
                                       Margin = new Thickness(5, 5, 0, 0)
                                   };
                _filterTests.Changed += TestListChanged;
                wrpFiltreler.Children.Add(_filterTests);
            }
            var questions = _allQuestions.Where(x => _fTitles.Contains(x.Title) && _fSubSubjects.Contains(x.SubSubject) && _fSubjects.Contains(x.Subject) && _fPublishers.Contains(x.Publisher) && _fQuestionTypes.Contains(Enum.GetName(typeof(QuestionType), x.QuestionType)));
            // TestNo values are cast to object for the options; because GetSelectedItems returns
            // strings, TestListChanged compares selections with TestNo.ToString().
            var testNos = questions.Select(x => x.TestNo).Distinct().Cast<object>();
            _filterTests.ContentList = testNos != null
                                           ? testNos.ToList()
                                           : null;
            
            
            _filterTitles.Questions = questions != null
                                          ? questions.ToList()
                                          : null;

        }

        /// <summary>
        /// Triggered test list changed event
        /// </summary>
        private void TestListChanged()
        {
            _fTestNotes = _filterTests.GetSelectedItems();
            // Last level: no further filter is created, so an empty selection only clears this
            // filter's questions.
            if (_fTestNotes == null || !_fTestNotes.Any())
            {
                _filterTests.Questions = null;
                _filterTests.Questions = null;
                return;
            }

            // All six selections must match.
            var questions = _allQuestions.Where(x => _fTestNotes.Contains(x.TestNo.ToString()) && _fTitles.Contains(x.Title) && _fSubSubjects.Contains(x.SubSubject) && _fSubjects.Contains(x.Subject) && _fPublishers.Contains(x.Publisher) && _fQuestionTypes.Contains(Enum.GetName(typeof(QuestionType), x.QuestionType)));

            _filterTests.Questions = questions.ToList();
        }

        /// <summary>
        /// Removes Question Type filters
        /// </summary>
        private void RemoveQuestionTypeFilter()
        {
            // Each Remove method detaches its filter from the panel and nulls the field, so the
            // next selection creates a fresh filter. It then calls the method for the following
            // level, so removing one level removes every deeper one.
            if (_filterQuestionType != null)
            {
                wrpFiltreler.Children.Remove(_filterQuestionType);
                _filterQuestionType = null;
            }

            RemoveSubjectFilter();
        }

        /// <summary>
        /// Removes subject filter
        /// </summary>
        private void RemoveSubjectFilter()
        {
            if (_filterSubjects != null)
            {
                wrpFiltreler.Children.Remove(_filterSubjects);
                _filterSubjects = null;
            }


            RemoveSubSubjectFilter();
        }

        /// <summary>
        /// Removes sub subject filter
        /// </summary>
        private void RemoveSubSubjectFilter()
        {
            if (_filterSubSubjects != null)
            {
                wrpFiltreler.Children.Remove(_filterSubSubjects);
                _filterSubSubjects = null;
            }


            RemoveHeaderFilter();
        }

        /// <summary>
        /// Removes title filter
        /// </summary>
        private void RemoveHeaderFilter()
        {
            if (_filterTitles != null)
            {
                wrpFiltreler.Children.Remove(_filterTitles);
                _filterTitles = null;
            }

            RemoveTestFilter();
        }

        /// <summary>
        ///  Removes Test Number Filter
        /// </summary>
        private void RemoveTestFilter()
        {
            if (_filterTests != null)
            {
                wrpFiltreler.Children.Remove(_filterTests);
                _filterTests = null;
            }

            // RemoveQuestionFilter ends the chain.
            RemoveQuestionFilter();
        }

        /// <summary>
        /// Removes question filter
        /// </summary>
        private void RemoveQuestionFilter()
        {
            // Returns at once when there is no question number filter.
            if (_filterQuestionNo == null) return;
            wrpFiltreler.Children.Remove(_filterQuestionNo);
            _filterQuestionNo = null;
        }

        #endregion
        
        #region Other UI Event Handlers

        private void btnKapat_Click(object sender, RoutedEventArgs e)
        {
            // Both closing and returning to the exams list open the Selector window in place of
            // this one.
            SinavlarimSayfasiniAc();
        }

        private void AnabaslikMouseDown(object sender, MouseButtonEventArgs e)
        {
            DragMove();
        }

        private void btnDevam_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                // An empty result throws, and the catch shows the message instead of opening the
                // next window.
                var questions = GetFiltrelenmisSorular();
                if (questions == null || questions.Count == 0)
                    throw new Exception("Seçilecek soru yok!");

                // The full book list and class name are passed on together with the exam and the
                // filtered list; this window closes before the new one is shown modally.
                var frmSoruSecimi = new SelectQuestion(_allQuestions,_className) { Exam = Exam, Questions = questions };
                Close();
                     
                frmSoruSecimi.ShowDialog();
            }
            catch (Exception exception)
            {
                CommonService.ShowMessage(exception.Message, "", "A151");
            }
        }

        private List<Question> GetFiltrelenmisSorular()
        {
            // Null when no filter exists.
            if (wrpFiltreler.Children.Count == 0)
                return null;

            // Walks backwards from the last child so the deepest filter with questions wins. For
            // example, with publisher, type and subject filters present and the subject selection
            // cleared, the subject filter's Questions is null and the type filter's list is
            // returned.
            for (var i = wrpFiltreler.Children.Count - 1; i >= 0; i--)
            {
                var thisFilter = wrpFiltreler.Children[i] as Filter;
                if (thisFilter != null && thisFilter.Questions != null && thisFilter.Questions.Count() != 0)
                    return thisFilter.Questions;
            }

            return null;
        }

        private void btnAnaSayfayaDon_Click(object sender, RoutedEventArgs e)
        {
            // Closes without opening another window.
            Close();
        }

        private void btnSinavlarimaDon_Click(object sender, RoutedEventArgs e)
        {
            SinavlarimSayfasiniAc();
        }

        private void SinavlarimSayfasiniAc()
        {
            // Selector gets the same question list and class name; this window closes before
            // Selector is shown modally.
            var dlgDeger = new Selector(_allQuestions,_className);
            Close();
            dlgDeger.ShowDialog();
        }
        #endregion

    }
}
