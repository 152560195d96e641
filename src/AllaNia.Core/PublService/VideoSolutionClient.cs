/*
 * Calls the remote IVideoCozum service contract over WCF through one client object. The
 * constructors choose the binding and address once. Every operation then passes its arguments
 * unchanged to the base class's Channel and returns whatever the channel returns, with no caching,
 * retries or exception handling. Each operation comes as a blocking method and a Task-returning
 * twin, and both call the matching channel member. All calls share one channel, so a communication
 * failure that faults it makes later calls on the same instance throw; the client must then be
 * aborted and a new one created.
 */
namespace AllaNia.Core.PublService {
    /// <summary>
    /// Besides deriving from ClientBase, the class implements the contract itself, so code typed
    /// against IVideoCozum can be given this client directly; Close or Abort from ClientBase ends
    /// its channel.
    /// </summary>
    public class VideoSolutionClient : System.ServiceModel.ClientBase<IVideoCozum>, IVideoCozum {
        
        /// <summary>
        /// Uses the default endpoint: SettingService.PublServiceUrl over a basic HTTP binding.
        /// </summary>
        public VideoSolutionClient() : 
                base(DefaultBinding(), DefaultEndpointAddress()) {
        }
        
        /// <summary>
        /// The endpointConfigurationName is accepted but not used. This builds the same client as
        /// the parameterless constructor and reads SettingService.PublServiceUrl at construction
        /// time.
        /// </summary>
        public VideoSolutionClient(string endpointConfigurationName) : 
                base(DefaultBinding(), DefaultEndpointAddress()) {
        }
        
        /// <summary>
        /// The address given here overrides SettingService.PublServiceUrl; the endpoint
        /// configuration name is not read.
        /// </summary>
        public VideoSolutionClient(string endpointConfigurationName, string remoteAddress) : 
                base(DefaultBinding(), new System.ServiceModel.EndpointAddress(remoteAddress)) {
        }
        
        /// <summary>
        /// Unlike the string overload, the caller's EndpointAddress object is passed through as it
        /// is, so whatever identity or headers it carries are kept; the binding is still the
        /// default one.
        /// </summary>
        public VideoSolutionClient(string endpointConfigurationName, System.ServiceModel.EndpointAddress remoteAddress) : 
                base(DefaultBinding(), remoteAddress) {
        }
        
        /// <summary>
        /// .NET reads no endpoint configuration: every endpoint is a basic HTTP binding, at the
        /// address in SettingService.PublServiceUrl unless one is given.
        /// </summary>
        private static System.ServiceModel.Channels.Binding DefaultBinding() {
            // BasicHttpBinding caps received messages at 65,536 bytes by default. Raising the cap
            // to int.MaxValue lets large replies, such as the byte arrays from getVideoFile or
            // GetUygulamaPublishFile, arrive instead of failing on the quota. Each call builds a
            // new binding, so no two clients share one.
            return new System.ServiceModel.BasicHttpBinding { MaxReceivedMessageSize = int.MaxValue };
        }
        
        /// <summary>
        /// The URL is read each time a client is built, so a change to
        /// SettingService.PublServiceUrl affects only clients created afterwards. A null or
        /// malformed value makes the EndpointAddress constructor throw, which aborts the client's
        /// construction.
        /// </summary>
        private static System.ServiceModel.EndpointAddress DefaultEndpointAddress() {
            return new System.ServiceModel.EndpointAddress(AllaNia.Core.Services.SettingService.PublServiceUrl);
        }
        
        /// <summary>
        /// This is the only overload that takes the caller's binding, and it uses that binding
        /// unchanged, so the received-message cap stays at whatever the caller set rather than
        /// int.MaxValue.
        /// </summary>
        public VideoSolutionClient(System.ServiceModel.Channels.Binding binding, System.ServiceModel.EndpointAddress remoteAddress) : 
                base(binding, remoteAddress) {
        }
        
        /// <summary>
        /// The first access to Channel creates the channel and opens it. Every later call, blocking
        /// or async, goes through that same channel.
        /// </summary>
        public PubApplicationType Login(string e, string s) {
            return base.Channel.Login(e, s);
        }
        
        /// <summary>
        /// The returned Task completes when the reply arrives. Awaiting it rethrows any service or
        /// transport exception that the blocking form would throw directly.
        /// </summary>
        public System.Threading.Tasks.Task<PubApplicationType> LoginAsync(string e, string s) {
            return base.Channel.LoginAsync(e, s);
        }
        
        /// <summary>
        /// Logout returns the same PubApplicationType result type as Login.
        /// </summary>
        public PubApplicationType Logout(string userId) {
            return base.Channel.Logout(userId);
        }
        
        public System.Threading.Tasks.Task<PubApplicationType> LogoutAsync(string userId) {
            return base.Channel.LogoutAsync(userId);
        }
        
        public PubUserInfo KullaniciDetay(string userId) {
            return base.Channel.KullaniciDetay(userId);
        }
        
        public System.Threading.Tasks.Task<PubUserInfo> KullaniciDetayAsync(string userId) {
            return base.Channel.KullaniciDetayAsync(userId);
        }
        
        /// <summary>
        /// Takes no arguments and no token, unlike most operations below.
        /// </summary>
        public AdStandart[] getApp() {
            return base.Channel.getApp();
        }
        
        public System.Threading.Tasks.Task<AdStandart[]> getAppAsync() {
            return base.Channel.getAppAsync();
        }
        
        public AdStandart[] getLisansSirket() {
            return base.Channel.getLisansSirket();
        }
        
        public System.Threading.Tasks.Task<AdStandart[]> getLisansSirketAsync() {
            return base.Channel.getLisansSirketAsync();
        }
        
        /// <summary>
        /// licenseCompanyNo is forwarded with no range check here, so any validation happens in the
        /// service.
        /// </summary>
        public AdStandart[] getYayinEvi(int licenseCompanyNo) {
            return base.Channel.getYayinEvi(licenseCompanyNo);
        }
        
        public System.Threading.Tasks.Task<AdStandart[]> getYayinEviAsync(int licenseCompanyNo) {
            return base.Channel.getYayinEviAsync(licenseCompanyNo);
        }
        
        /// <summary>
        /// The blocking and async forms name the PublisherLibrary parameter differently
        /// (publisherSettings and kitaplikAyarlar). Positional calls are unaffected, but a
        /// named-argument call must use the name of the overload it targets.
        /// </summary>
        public string SetYayineviKitaplik(int licenseCompanyId, string publisherGuid, PublisherLibrary publisherSettings, PubLibrarySettings settings, string token) {
            return base.Channel.SetYayineviKitaplik(licenseCompanyId, publisherGuid, publisherSettings, settings, token);
        }
        
        public System.Threading.Tasks.Task<string> SetYayineviKitaplikAsync(int licenseCompanyId, string publisherGuid, PublisherLibrary kitaplikAyarlar, PubLibrarySettings settings, string token) {
            return base.Channel.SetYayineviKitaplikAsync(licenseCompanyId, publisherGuid, kitaplikAyarlar, settings, token);
        }
        
        /// <summary>
        /// This takes a token, while GetYayineviKitaplikGuncellemeTarihi and GetAppInfo, which take
        /// the same licenseCompanyId and publisherGuid pair, take none.
        /// </summary>
        public PublisherLibraryClass GetYayineviKitaplik(int licenseCompanyId, string publisherGuid, string token) {
            return base.Channel.GetYayineviKitaplik(licenseCompanyId, publisherGuid, token);
        }

        public System.Threading.Tasks.Task<PublisherLibraryClass> GetYayineviKitaplikAsync(int licenseCompanyId, string publisherGuid, string token) {
            return base.Channel.GetYayineviKitaplikAsync(licenseCompanyId, publisherGuid, token);
        }
        
        public long GetYayineviKitaplikGuncellemeTarihi(int licenseCompanyId, string publisherGuid) {
            return base.Channel.GetYayineviKitaplikGuncellemeTarihi(licenseCompanyId, publisherGuid);
        }
        
        public System.Threading.Tasks.Task<long> GetYayineviKitaplikGuncellemeTarihiAsync(int licenseCompanyId, string publisherGuid) {
            return base.Channel.GetYayineviKitaplikGuncellemeTarihiAsync(licenseCompanyId, publisherGuid);
        }
        
        public AppInitClass GetAppInfo(int licenseCompanyId, string publisherGuid) {
            return base.Channel.GetAppInfo(licenseCompanyId, publisherGuid);
        }
        
        public System.Threading.Tasks.Task<AppInitClass> GetAppInfoAsync(int licenseCompanyId, string publisherGuid) {
            return base.Channel.GetAppInfoAsync(licenseCompanyId, publisherGuid);
        }
        
        /// <summary>
        /// Result arrays come straight from the channel, and nothing here turns a null reply into
        /// an empty array, so callers must handle both.
        /// </summary>
        public VideoTaskListResult[] gorevListesi(string token) {
            return base.Channel.gorevListesi(token);
        }
        
        public System.Threading.Tasks.Task<VideoTaskListResult[]> gorevListesiAsync(string token) {
            return base.Channel.gorevListesiAsync(token);
        }
        
        public VideoRequestListResult[] isListesi(string token, int islerNo) {
            return base.Channel.isListesi(token, islerNo);
        }
        
        public System.Threading.Tasks.Task<VideoRequestListResult[]> isListesiAsync(string token, int islerNo) {
            return base.Channel.isListesiAsync(token, islerNo);
        }
        
        public QuestionImages getSorularResim(string token, int questionsNo) {
            return base.Channel.getSorularResim(token, questionsNo);
        }
        
        public System.Threading.Tasks.Task<QuestionImages> getSorularResimAsync(string token, int questionsNo) {
            return base.Channel.getSorularResimAsync(token, questionsNo);
        }
        
        /// <summary>
        /// GetUygulamaPublishInfo and GetUygulamaPublishFile take the same licenseCompanyId and
        /// appNo; the first returns an ApplicationVersion and the second the file bytes.
        /// </summary>
        public ApplicationVersion GetUygulamaPublishInfo(int licenseCompanyId, int appNo) {
            return base.Channel.GetUygulamaPublishInfo(licenseCompanyId, appNo);
        }
        
        public System.Threading.Tasks.Task<ApplicationVersion> GetUygulamaPublishInfoAsync(int licenseCompanyId, int appNo) {
            return base.Channel.GetUygulamaPublishInfoAsync(licenseCompanyId, appNo);
        }
        
        /// <summary>
        /// The whole file comes back as one buffered byte array, so its size is bounded by the
        /// binding's received-message cap and by memory.
        /// </summary>
        public byte[] GetUygulamaPublishFile(int licenseCompanyId, int appNo) {
            return base.Channel.GetUygulamaPublishFile(licenseCompanyId, appNo);
        }
        
        public System.Threading.Tasks.Task<byte[]> GetUygulamaPublishFileAsync(int licenseCompanyId, int appNo) {
            return base.Channel.GetUygulamaPublishFileAsync(licenseCompanyId, appNo);
        }
        
        /// <summary>
        /// The whole video travels in the request as one byte array. All arguments are positional,
        /// so their order (answer, opitonsCount, difficulty, then videoData) must match the
        /// contract exactly.
        /// </summary>
        public string setVideoFile(string token, long questionsNo, string answer, int opitonsCount, int difficulty, byte[] videoData) {
            return base.Channel.setVideoFile(token, questionsNo, answer, opitonsCount, difficulty, videoData);
        }
        
        public System.Threading.Tasks.Task<string> setVideoFileAsync(string token, long questionsNo, string answer, int opitonsCount, int difficulty, byte[] videoData) {
            return base.Channel.setVideoFileAsync(token, questionsNo, answer, opitonsCount, difficulty, videoData);
        }
        
        /// <summary>
        /// questionsNo is an int here but a long in setVideoFile, so a question number above
        /// int.MaxValue can be uploaded but cannot be requested through this method.
        /// </summary>
        public byte[] getVideoFile(string token, int questionsNo) {
            return base.Channel.getVideoFile(token, questionsNo);
        }
        
        public System.Threading.Tasks.Task<byte[]> getVideoFileAsync(string token, int questionsNo) {
            return base.Channel.getVideoFileAsync(token, questionsNo);
        }
        
        /// <summary>
        /// Takes islerNo, the same kind of number isListesi takes, plus a questionsTestNo.
        /// </summary>
        public GGetVideoIsListesiResult[] GetIsListesiItem(string token, int islerNo, int questionsTestNo) {
            return base.Channel.GetIsListesiItem(token, islerNo, questionsTestNo);
        }
        
        public System.Threading.Tasks.Task<GGetVideoIsListesiResult[]> GetIsListesiItemAsync(string token, int islerNo, int questionsTestNo) {
            return base.Channel.GetIsListesiItemAsync(token, islerNo, questionsTestNo);
        }
        
        public AdStandart1[] getKullaniciYayinEvi(string token) {
            return base.Channel.getKullaniciYayinEvi(token);
        }
        
        public System.Threading.Tasks.Task<AdStandart1[]> getKullaniciYayinEviAsync(string token) {
            return base.Channel.getKullaniciYayinEviAsync(token);
        }
        
        /// <summary>
        /// The parameter names chain these lookups: getBrans takes a publisherGuid, getAltBrans a
        /// branchNo, getKonu a subBranchNo, getAltKonu a konuNo and getBaslik an altKonuNo. All of
        /// them return AdStandart1 arrays and need the token.
        /// </summary>
        public AdStandart1[] getBrans(string token, string publisherGuid) {
            return base.Channel.getBrans(token, publisherGuid);
        }
        
        public System.Threading.Tasks.Task<AdStandart1[]> getBransAsync(string token, string publisherGuid) {
            return base.Channel.getBransAsync(token, publisherGuid);
        }
        
        public AdStandart1[] getAltBrans(string token, int branchNo) {
            return base.Channel.getAltBrans(token, branchNo);
        }
        
        public System.Threading.Tasks.Task<AdStandart1[]> getAltBransAsync(string token, int branchNo) {
            return base.Channel.getAltBransAsync(token, branchNo);
        }
        
        public AdStandart1[] getKonu(string token, int subBranchNo) {
            return base.Channel.getKonu(token, subBranchNo);
        }
        
        public System.Threading.Tasks.Task<AdStandart1[]> getKonuAsync(string token, int subBranchNo) {
            return base.Channel.getKonuAsync(token, subBranchNo);
        }
        
        public AdStandart1[] getAltKonu(string token, int konuNo) {
            return base.Channel.getAltKonu(token, konuNo);
        }
        
        public System.Threading.Tasks.Task<AdStandart1[]> getAltKonuAsync(string token, int konuNo) {
            return base.Channel.getAltKonuAsync(token, konuNo);
        }
        
        public AdStandart1[] getBaslik(string token, int altKonuNo) {
            return base.Channel.getBaslik(token, altKonuNo);
        }
        
        public System.Threading.Tasks.Task<AdStandart1[]> getBaslikAsync(string token, int altKonuNo) {
            return base.Channel.getBaslikAsync(token, altKonuNo);
        }
        
        /// <summary>
        /// Sends the video bytes in one request together with altKonuNo, titleNo, title,
        /// publisherGuid and bookGuid. getKonuAnlatimVideoFile takes a videoGuid of the same kind.
        /// </summary>
        public string setKonuAnlatimVideoFile(string token, string videoGuid, byte[] videoData, int altKonuNo, int titleNo, string title, string publisherGuid, string bookGuid) {
            return base.Channel.setKonuAnlatimVideoFile(token, videoGuid, videoData, altKonuNo, titleNo, title, publisherGuid, bookGuid);
        }
        
        public System.Threading.Tasks.Task<string> setKonuAnlatimVideoFileAsync(string token, string videoGuid, byte[] videoData, int altKonuNo, int titleNo, string title, string publisherGuid, string bookGuid) {
            return base.Channel.setKonuAnlatimVideoFileAsync(token, videoGuid, videoData, altKonuNo, titleNo, title, publisherGuid, bookGuid);
        }
        
        public byte[] getKonuAnlatimVideoFile(string token, string videoGuid) {
            return base.Channel.getKonuAnlatimVideoFile(token, videoGuid);
        }
        
        public System.Threading.Tasks.Task<byte[]> getKonuAnlatimVideoFileAsync(string token, string videoGuid) {
            return base.Channel.getKonuAnlatimVideoFileAsync(token, videoGuid);
        }
        
        /// <summary>
        /// Lists entries by bookGuid, the same key that setKonuAnlatimVideoFile receives.
        /// </summary>
        public Lecture[] getKonuAnlatim(string token, string bookGuid) {
            return base.Channel.getKonuAnlatim(token, bookGuid);
        }
        
        public System.Threading.Tasks.Task<Lecture[]> getKonuAnlatimAsync(string token, string bookGuid) {
            return base.Channel.getKonuAnlatimAsync(token, bookGuid);
        }
        
        /// <summary>
        /// Needs only a publisherGuid and no token.
        /// </summary>
        public DijitalWebSiteInfo getDijitalWebSiteInfo(string publisherGuid) {
            return base.Channel.getDijitalWebSiteInfo(publisherGuid);
        }
        
        public System.Threading.Tasks.Task<DijitalWebSiteInfo> getDijitalWebSiteInfoAsync(string publisherGuid) {
            return base.Channel.getDijitalWebSiteInfoAsync(publisherGuid);
        }
        
        /// <summary>
        /// Here the token comes last, while most methods above take it first. publisherGuid and
        /// token are both strings, so swapping them still compiles and only fails at the service.
        /// </summary>
        public AdStandart1[] GetIsler(string publisherGuid, int branchNo, int classNo, string token) {
            return base.Channel.GetIsler(publisherGuid, branchNo, classNo, token);
        }
        
        public System.Threading.Tasks.Task<AdStandart1[]> GetIslerAsync(string publisherGuid, int branchNo, int classNo, string token) {
            return base.Channel.GetIslerAsync(publisherGuid, branchNo, classNo, token);
        }
    }
}
