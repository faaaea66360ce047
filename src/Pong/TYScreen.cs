/*
 * Popup screen that centres a text message on a gradient panel over a darkened background and
 * closes when the controlling player cancels. The shorter constructor appends a fixed credits text
 * to the message. Draw sizes the panel from the measured text each frame.
 */
using System;
using Microsoft.Xna.Framework;
using Microsoft.Xna.Framework.Input;
using Microsoft.Xna.Framework.Graphics;
using Microsoft.Xna.Framework.Content;

namespace Pong
{
    class TYScreen : GameScreen
    {
        #region Fields

        string message;

        Texture2D gradientTexture;

        #endregion


        #region Events

        /// <summary>
        /// Accepted is never raised in this class; only Cancelled fires.
        /// </summary>
        public event EventHandler<PlayerIndexEventArgs> Accepted;
        public event EventHandler<PlayerIndexEventArgs> Cancelled;


        #endregion


        #region Initialization

        public TYScreen(Game game, string message)
            : this(game, message, true)
        { }


        public TYScreen(Game game, string message, bool includeUsageText) : base(game)
        {
            if (includeUsageText)
                this.message = message + "\nAlex Example\nSam Sample\nChris Placeholder\nand countless others in the XNA community\n\nAll music is property of Sample Artist (@SampleArtist)\nsampleartist.example";
            else
                this.message = message;

            this.IsPopup = true;

            // Fading in and fading out each take 0.2 seconds.
            this.TransitionOnTime = TimeSpan.FromSeconds(0.2);
            this.TransitionOffTime = TimeSpan.FromSeconds(0.2);
         
        }


        public override void LoadContent()
        {
            ContentManager content = ScreenManager.Game.Content;

            gradientTexture = content.Load<Texture2D>("gfx/gradientGreen1");

       
        }


        #endregion


        #region Handle Input


        public override void HandleInput(Input input)
        {
            PlayerIndex playerIndex;

      
            if (input.IsMenuCancel(ControllingPlayer, out playerIndex))
            {
                // Handlers run before ExitScreen starts closing the screen.
                if (Cancelled != null)
                    Cancelled(this, new PlayerIndexEventArgs(playerIndex));

                ExitScreen();
            }
        }


        #endregion


        #region Draw

         public override void Draw(GameTime gameTime)
        {
            SpriteBatch spriteBatch = ScreenManager.SpriteBatch;
            SpriteFont font = ScreenManager.Font;

            // Darkens the back buffer by up to two thirds, following the transition.
            ScreenManager.FadeBackBufferToBlack(TransitionAlpha * 2 / 3);

            Viewport viewport = ScreenManager.GraphicsDevice.Viewport;
            Vector2 viewportSize = new Vector2(viewport.Width, viewport.Height);

            Vector2 textSize = font.MeasureString(message);
            // Centres the text: a 400x200 message on a 1280x720 viewport starts at (440, 260). The
            // panel adds 32 pixels left and right and 16 above and below, giving (408, 244, 464,
            // 232).
            Vector2 textPosition = (viewportSize - textSize) / 2;

            Rectangle backgroundRectangle = new Rectangle((int)textPosition.X - 32,
                                                          (int)textPosition.Y - 16,
                                                          (int)textSize.X + 64,
                                                          (int)textSize.Y + 32);

            // Multiplying by TransitionAlpha fades the panel and the text together.
            Color color = Color.White * TransitionAlpha;

            spriteBatch.Begin();

            spriteBatch.Draw(gradientTexture, backgroundRectangle, color);

            spriteBatch.DrawString(font, message, textPosition, color);

            spriteBatch.End();
        }


        #endregion
    }
}
