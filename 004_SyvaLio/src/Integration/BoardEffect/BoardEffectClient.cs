/*
 * Requests a JWT user token for a profile id from the BoardEffect login endpoint and returns it as
 * a string.
 */
namespace SyvaLio.Integration.BoardEffect
{
	public class BoardEffectClient : WC_WebServiceClient
	{
        public string LoginAndGetUserToken(int profileId)
        {
            string getProfileVoterVoiceOfficialsString = $"BoardEffect/Login/LoginAndGetUserToken/{profileId}";
            string jwtToken = Get<string>(getProfileVoterVoiceOfficialsString);

            return jwtToken;
        }
    }
}
