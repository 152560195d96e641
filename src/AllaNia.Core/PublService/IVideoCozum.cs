namespace AllaNia.Core.PublService
{
    
    /// <summary>
    /// Supports both synchronous and asynchronous service operation calls.
    /// </summary>
    [System.ServiceModel.ServiceContract]
    public interface IVideoCozum
    {
        /// <summary>
        /// Bu metod login işlemi için kullanılır.
        /// </summary>
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/Login.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/Login", ReplyAction = "http://tempuri.org/IVideoCozum/LoginResponse")]
        PubApplicationType Login(string e, string s);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/Login.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/Login", ReplyAction = "http://tempuri.org/IVideoCozum/LoginResponse")]
        System.Threading.Tasks.Task<PubApplicationType> LoginAsync(string e, string s);
        
        /// <summary>
        /// Çıkış yapmak için kullanılır
        /// </summary>
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/Logout.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/Logout", ReplyAction = "http://tempuri.org/IVideoCozum/LogoutResponse")]
        PubApplicationType Logout(string kullaniciId);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/Logout.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/Logout", ReplyAction = "http://tempuri.org/IVideoCozum/LogoutResponse")]
        System.Threading.Tasks.Task<PubApplicationType> LogoutAsync(string kullaniciId);
        
        /// <summary>
        /// Kullanıcı detay bilgilerini getirir
        /// </summary>
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/KullaniciDetay.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/KullaniciDetay", ReplyAction = "http://tempuri.org/IVideoCozum/KullaniciDetayResponse")]
        PubUserInfo KullaniciDetay(string kullaniciId);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/KullaniciDetay.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/KullaniciDetay", ReplyAction = "http://tempuri.org/IVideoCozum/KullaniciDetayResponse")]
        System.Threading.Tasks.Task<PubUserInfo> KullaniciDetayAsync(string kullaniciId);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/getApp.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/getApp", ReplyAction = "http://tempuri.org/IVideoCozum/getAppResponse")]
        AdStandart[] getApp();
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/getApp.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/getApp", ReplyAction = "http://tempuri.org/IVideoCozum/getAppResponse")]
        System.Threading.Tasks.Task<AdStandart[]> getAppAsync();
        
        /// <summary>
        /// Xml servisleri için lisans şirketi
        /// </summary>
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/getLisansSirket.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/getLisansSirket", ReplyAction = "http://tempuri.org/IVideoCozum/getLisansSirketResponse")]
        AdStandart[] getLisansSirket();
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/getLisansSirket.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/getLisansSirket", ReplyAction = "http://tempuri.org/IVideoCozum/getLisansSirketResponse")]
        System.Threading.Tasks.Task<AdStandart[]> getLisansSirketAsync();
        
        /// <summary>
        /// Lisans şirketine göre yayın evi listesini verir
        /// </summary>
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/getYayinEvi.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/getYayinEvi", ReplyAction = "http://tempuri.org/IVideoCozum/getYayinEviResponse")]
        AdStandart[] getYayinEvi(int LisansSirketNo);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/getYayinEvi.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/getYayinEvi", ReplyAction = "http://tempuri.org/IVideoCozum/getYayinEviResponse")]
        System.Threading.Tasks.Task<AdStandart[]> getYayinEviAsync(int LisansSirketNo);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/SetYayineviKitaplik.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/SetYayineviKitaplik", ReplyAction = "http://tempuri.org/IVideoCozum/SetYayineviKitaplikResponse")]
        string SetYayineviKitaplik(int lisansSirketID, string yayineviGuid, PublisherLibrary kitaplikAyarlar, PubLibrarySettings settings, string token);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/SetYayineviKitaplik.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/SetYayineviKitaplik", ReplyAction = "http://tempuri.org/IVideoCozum/SetYayineviKitaplikResponse")]
        System.Threading.Tasks.Task<string> SetYayineviKitaplikAsync(int lisansSirketID, string yayineviGuid, PublisherLibrary kitaplikAyarlar, PubLibrarySettings settings, string token);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/GetYayineviKitaplik.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/GetYayineviKitaplik", ReplyAction = "http://tempuri.org/IVideoCozum/GetYayineviKitaplikResponse")]
        PublisherLibraryClass GetYayineviKitaplik(int lisansSirketID, string yayineviGuid, string token);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/GetYayineviKitaplik.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/GetYayineviKitaplik", ReplyAction = "http://tempuri.org/IVideoCozum/GetYayineviKitaplikResponse")]
        System.Threading.Tasks.Task<PublisherLibraryClass> GetYayineviKitaplikAsync(int lisansSirketID, string yayineviGuid, string token);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/GetYayineviKitaplikGuncellemeTarihi.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/GetYayineviKitaplikGuncellemeTarihi", ReplyAction = "http://tempuri.org/IVideoCozum/GetYayineviKitaplikGuncellemeTarihiResponse")]
        long GetYayineviKitaplikGuncellemeTarihi(int lisansSirketID, string yayineviGuid);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/GetYayineviKitaplikGuncellemeTarihi.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/GetYayineviKitaplikGuncellemeTarihi", ReplyAction = "http://tempuri.org/IVideoCozum/GetYayineviKitaplikGuncellemeTarihiResponse")]
        System.Threading.Tasks.Task<long> GetYayineviKitaplikGuncellemeTarihiAsync(int lisansSirketID, string yayineviGuid);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/GetAppInfo.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/GetAppInfo", ReplyAction = "http://tempuri.org/IVideoCozum/GetAppInfoResponse")]
        AppInitClass GetAppInfo(int lisansSirketID, string yayineviGuid);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/GetAppInfo.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/GetAppInfo", ReplyAction = "http://tempuri.org/IVideoCozum/GetAppInfoResponse")]
        System.Threading.Tasks.Task<AppInitClass> GetAppInfoAsync(int lisansSirketID, string yayineviGuid);
        
        /// <summary>
        /// SORU CEVAPLAMA İŞLEMLERİ ***************************
        /// </summary>
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/gorevListesi.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/gorevListesi", ReplyAction = "http://tempuri.org/IVideoCozum/gorevListesiResponse")]
        VideoTaskListResult[] gorevListesi(string token);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/gorevListesi.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/gorevListesi", ReplyAction = "http://tempuri.org/IVideoCozum/gorevListesiResponse")]
        System.Threading.Tasks.Task<VideoTaskListResult[]> gorevListesiAsync(string token);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/isListesi.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/isListesi", ReplyAction = "http://tempuri.org/IVideoCozum/isListesiResponse")]
        VideoRequestListResult[] isListesi(string token, int islerNo);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/isListesi.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/isListesi", ReplyAction = "http://tempuri.org/IVideoCozum/isListesiResponse")]
        System.Threading.Tasks.Task<VideoRequestListResult[]> isListesiAsync(string token, int islerNo);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/getSorularResim.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/getSorularResim", ReplyAction = "http://tempuri.org/IVideoCozum/getSorularResimResponse")]
        QuestionImages getSorularResim(string token, int sorularNo);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/getSorularResim.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/getSorularResim", ReplyAction = "http://tempuri.org/IVideoCozum/getSorularResimResponse")]
        System.Threading.Tasks.Task<QuestionImages> getSorularResimAsync(string token, int sorularNo);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/GetUygulamaPublishInfo.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/GetUygulamaPublishInfo", ReplyAction = "http://tempuri.org/IVideoCozum/GetUygulamaPublishInfoResponse")]
        ApplicationVersion GetUygulamaPublishInfo(int lisansSirketID, int appNo);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/GetUygulamaPublishInfo.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/GetUygulamaPublishInfo", ReplyAction = "http://tempuri.org/IVideoCozum/GetUygulamaPublishInfoResponse")]
        System.Threading.Tasks.Task<ApplicationVersion> GetUygulamaPublishInfoAsync(int lisansSirketID, int appNo);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/GetUygulamaPublishFile.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/GetUygulamaPublishFile", ReplyAction = "http://tempuri.org/IVideoCozum/GetUygulamaPublishFileResponse")]
        byte[] GetUygulamaPublishFile(int lisansSirketID, int appNo);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/GetUygulamaPublishFile.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/GetUygulamaPublishFile", ReplyAction = "http://tempuri.org/IVideoCozum/GetUygulamaPublishFileResponse")]
        System.Threading.Tasks.Task<byte[]> GetUygulamaPublishFileAsync(int lisansSirketID, int appNo);
        
        /// <summary>
        /// Soruya ait çözüm videosunu kaydeder
        /// </summary>
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/setVideoFile.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/setVideoFile", ReplyAction = "http://tempuri.org/IVideoCozum/setVideoFileResponse")]
        string setVideoFile(string token, long sorularNo, string cevap, int secenekSayisi, int zorlukDerecesi, byte[] videoData);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/setVideoFile.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/setVideoFile", ReplyAction = "http://tempuri.org/IVideoCozum/setVideoFileResponse")]
        System.Threading.Tasks.Task<string> setVideoFileAsync(string token, long sorularNo, string cevap, int secenekSayisi, int zorlukDerecesi, byte[] videoData);
        
        /// <summary>
        /// Soruya ait çözüm videosunu getirir
        /// </summary>
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/getVideoFile.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/getVideoFile", ReplyAction = "http://tempuri.org/IVideoCozum/getVideoFileResponse")]
        byte[] getVideoFile(string token, int sorularNo);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/getVideoFile.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/getVideoFile", ReplyAction = "http://tempuri.org/IVideoCozum/getVideoFileResponse")]
        System.Threading.Tasks.Task<byte[]> getVideoFileAsync(string token, int sorularNo);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/GetIsListesiItem.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/GetIsListesiItem", ReplyAction = "http://tempuri.org/IVideoCozum/GetIsListesiItemResponse")]
        GGetVideoIsListesiResult[] GetIsListesiItem(string token, int islerNo, int sorularTestNo);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/GetIsListesiItem.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/GetIsListesiItem", ReplyAction = "http://tempuri.org/IVideoCozum/GetIsListesiItemResponse")]
        System.Threading.Tasks.Task<GGetVideoIsListesiResult[]> GetIsListesiItemAsync(string token, int islerNo, int sorularTestNo);
        
        /// <summary>
        /// Kullanıcının yayın evlerini getirecek
        /// </summary>
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/getKullaniciYayinEvi.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/getKullaniciYayinEvi", ReplyAction = "http://tempuri.org/IVideoCozum/getKullaniciYayinEviResponse")]
        AdStandart1[] getKullaniciYayinEvi(string token);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/getKullaniciYayinEvi.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/getKullaniciYayinEvi", ReplyAction = "http://tempuri.org/IVideoCozum/getKullaniciYayinEviResponse")]
        System.Threading.Tasks.Task<AdStandart1[]> getKullaniciYayinEviAsync(string token);
        
        /// <summary>
        /// Yayın evi altındaki branş bilgilerini getirir
        /// </summary>
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/getBrans.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/getBrans", ReplyAction = "http://tempuri.org/IVideoCozum/getBransResponse")]
        AdStandart1[] getBrans(string token, string yayinEviGuid);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/getBrans.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/getBrans", ReplyAction = "http://tempuri.org/IVideoCozum/getBransResponse")]
        System.Threading.Tasks.Task<AdStandart1[]> getBransAsync(string token, string yayinEviGuid);
        
        /// <summary>
        /// Gönderilen branş altındaki alt branşları getirir
        /// </summary>
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/getAltBrans.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/getAltBrans", ReplyAction = "http://tempuri.org/IVideoCozum/getAltBransResponse")]
        AdStandart1[] getAltBrans(string token, int bransNo);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/getAltBrans.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/getAltBrans", ReplyAction = "http://tempuri.org/IVideoCozum/getAltBransResponse")]
        System.Threading.Tasks.Task<AdStandart1[]> getAltBransAsync(string token, int bransNo);
        
        /// <summary>
        /// Gönderilen altbranş altındaki konuları getirir
        /// </summary>
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/getKonu.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/getKonu", ReplyAction = "http://tempuri.org/IVideoCozum/getKonuResponse")]
        AdStandart1[] getKonu(string token, int altBransNo);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/getKonu.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/getKonu", ReplyAction = "http://tempuri.org/IVideoCozum/getKonuResponse")]
        System.Threading.Tasks.Task<AdStandart1[]> getKonuAsync(string token, int altBransNo);
        
        /// <summary>
        /// Gönderilen konu altındaki alt konuları getirir
        /// </summary>
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/getAltKonu.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/getAltKonu", ReplyAction = "http://tempuri.org/IVideoCozum/getAltKonuResponse")]
        AdStandart1[] getAltKonu(string token, int konuNo);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/getAltKonu.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/getAltKonu", ReplyAction = "http://tempuri.org/IVideoCozum/getAltKonuResponse")]
        System.Threading.Tasks.Task<AdStandart1[]> getAltKonuAsync(string token, int konuNo);
        
        /// <summary>
        /// Gönderilen alt konu altındaki başlıkları getirir
        /// </summary>
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/getBaslik.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/getBaslik", ReplyAction = "http://tempuri.org/IVideoCozum/getBaslikResponse")]
        AdStandart1[] getBaslik(string token, int altKonuNo);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/getBaslik.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/getBaslik", ReplyAction = "http://tempuri.org/IVideoCozum/getBaslikResponse")]
        System.Threading.Tasks.Task<AdStandart1[]> getBaslikAsync(string token, int altKonuNo);
        
        /// <summary>
        /// Konu/AltKonu veri kayıt
        /// </summary>
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/setKonuAnlatimVideoFile.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/setKonuAnlatimVideoFile", ReplyAction = "http://tempuri.org/IVideoCozum/setKonuAnlatimVideoFileResponse")]
        string setKonuAnlatimVideoFile(string token, string VideoGuid, byte[] videoData, int altKonuNo, int BaslikNo, string baslikAd, string YayinEviGuid, string KitapGuid);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/setKonuAnlatimVideoFile.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/setKonuAnlatimVideoFile", ReplyAction = "http://tempuri.org/IVideoCozum/setKonuAnlatimVideoFileResponse")]
        System.Threading.Tasks.Task<string> setKonuAnlatimVideoFileAsync(string token, string VideoGuid, byte[] videoData, int altKonuNo, int BaslikNo, string baslikAd, string YayinEviGuid, string KitapGuid);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/getKonuAnlatimVideoFile.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/getKonuAnlatimVideoFile", ReplyAction = "http://tempuri.org/IVideoCozum/getKonuAnlatimVideoFileResponse")]
        byte[] getKonuAnlatimVideoFile(string token, string VideoGuid);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/getKonuAnlatimVideoFile.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/getKonuAnlatimVideoFile", ReplyAction = "http://tempuri.org/IVideoCozum/getKonuAnlatimVideoFileResponse")]
        System.Threading.Tasks.Task<byte[]> getKonuAnlatimVideoFileAsync(string token, string VideoGuid);
        
        /// <summary>
        /// Kitaba ait konu ve altkonuların getirilmesi.
        /// </summary>
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/getKonuAnlatim.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/getKonuAnlatim", ReplyAction = "http://tempuri.org/IVideoCozum/getKonuAnlatimResponse")]
        Lecture[] getKonuAnlatim(string token, string kitapGuid);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/getKonuAnlatim.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/getKonuAnlatim", ReplyAction = "http://tempuri.org/IVideoCozum/getKonuAnlatimResponse")]
        System.Threading.Tasks.Task<Lecture[]> getKonuAnlatimAsync(string token, string kitapGuid);
        
        /// <summary>
        /// İlgili yayın evinin veri tabanından gerekli bilgiler geri dönsün.
        /// </summary>
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/getDijitalWebSiteInfo.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/getDijitalWebSiteInfo", ReplyAction = "http://tempuri.org/IVideoCozum/getDijitalWebSiteInfoResponse")]
        DijitalWebSiteInfo getDijitalWebSiteInfo(string yayinEviGuid);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/getDijitalWebSiteInfo.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/getDijitalWebSiteInfo", ReplyAction = "http://tempuri.org/IVideoCozum/getDijitalWebSiteInfoResponse")]
        System.Threading.Tasks.Task<DijitalWebSiteInfo> getDijitalWebSiteInfoAsync(string yayinEviGuid);
        
        /// <summary>
        /// Kullanıcıya atanan soruların bilgilerini getirecek
        /// </summary>
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/GetIsler.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/GetIsler", ReplyAction = "http://tempuri.org/IVideoCozum/GetIslerResponse")]
        AdStandart1[] GetIsler(string yayineviGuid, int bransNo, int sinifNo, string token);
        
        /// <remarks>
        /// http://tempuri.org/IVideoCozum/GetIsler.
        /// </remarks>
        [System.ServiceModel.OperationContract(Action = "http://tempuri.org/IVideoCozum/GetIsler", ReplyAction = "http://tempuri.org/IVideoCozum/GetIslerResponse")]
        System.Threading.Tasks.Task<AdStandart1[]> GetIslerAsync(string yayineviGuid, int bransNo, int sinifNo, string token);
    }
}
