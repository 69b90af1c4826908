// Stand-in for the Accela Web SDK (Accela.Web.SDK.IConfigurationProvider): the SDK asks its host for
// settings by key through this interface. Written from the callers in 007 (IntegrationConfig).
namespace Accela.Web.SDK
{
    public interface IConfigurationProvider
    {
        /// <summary>The keys asked for: "Accela.WebSDK.API.Url", "Accela.WebSDK.OAuth.AuthenticationUrl",
        /// "Accela.WebSDK.OAuth.TokenExchangeUrl".</summary>
        string GetValue(string name);
    }
}
